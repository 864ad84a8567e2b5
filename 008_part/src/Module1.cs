/*
 * Holds module startup and teardown support, plus speech-codec and wave-file helpers that reach
 * into native structures through raw byte offsets. Initialize raises the shared counter be and
 * stores a failure message in a GCHandle kept inside a language-support block. If a step throws,
 * Cleanup lowers the counter and runs fr only when it reaches zero; DomainUnload does the same
 * lowering at most once per domain. The _initatexit methods set up a reference-counted lock and
 * 128-byte exit lists. The codec helpers map tags to ids and bitstream settings, build and parse a
 * 6-byte frame header, convert between 8-bit law samples and 16-bit linear samples, and free codec
 * buffers, while the wave helpers read and write through a stream handle held in a parameters
 * block.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Runtime.ConstrainedExecution;
using System.Runtime.InteropServices;
using System.Security;
using System.Threading;

internal static partial class Module1
{
	/// <summary>
	/// FixedAddressValueType keeps each of these statics at one fixed address, so unmanaged code
	/// that holds a pointer to one keeps seeing the same storage.
	/// </summary>
	[FixedAddressValueType]
	internal static int domainUninitialized = 0;

	[FixedAddressValueType]
	internal static b.Progress.State vtablesState;

	[FixedAddressValueType]
	internal static bool isDefaultDomain;

	[FixedAddressValueType]
	internal static b.Progress.State nativeState;

	/// <summary>
	/// DomainUnload does nothing while this is 0.
	/// </summary>
	[FixedAddressValueType]
	internal static int domainInitialized;

	[FixedAddressValueType]
	internal static b.Progress.State perAppDomainState;

	[FixedAddressValueType]
	internal static b.Progress.State perProcessState;

	[FixedAddressValueType]
	internal static uint __exit_list_size_app_domain;

	/// <summary>
	/// Begin and end of the app-domain exit list; _initatexit_app_domain sets both to the same
	/// encoded pointer, so the list starts empty with room for __exit_list_size_app_domain slots.
	/// </summary>
	[FixedAddressValueType]
	internal unsafe static delegate*<void>* __onexitbegin_app_domain;

	[FixedAddressValueType]
	internal unsafe static delegate*<void>* __onexitend_app_domain;

	/// <summary>
	/// GetLockHandle reads this as the IntPtr form of a GCHandle; null means no handle is stored.
	/// </summary>
	[FixedAddressValueType]
	internal unsafe static void* lockPointer;

	/// <summary>
	/// Counts AddLockRef calls; RemoveLockRef calls ge when the count drops back to 0.
	/// </summary>
	[FixedAddressValueType]
	internal static int lockRefCount = 0;

	/// <summary>
	/// These are native entry points with no managed body. SuppressUnmanagedCodeSecurity skips the
	/// per-call security stack walk that would otherwise run on each transition.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* _getFiberPtrId();

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void _amsg_exit(int p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void __security_init_cookie();

	[DllImport("", CallingConvention = CallingConvention.StdCall, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void Sleep(uint p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void hi(string p0, Exception p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void hi(string p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void hj();

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void hk(Exception p0, Exception p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void hl(EventHandler p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void _cexit();

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* _encode_pointer(void* p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* _decode_pointer(void* p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* _encoded_null();

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int __FrameUnwindFilter(_EXCEPTION_POINTERS* p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int strcmp(sbyte* p0, sbyte* p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe sbyte* strcpy(sbyte* p0, sbyte* p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe sbyte* strcat(sbyte* p0, sbyte* p1);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void vm_dir_close(vm_dir* p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int vm_dir_read(vm_dir* p0, sbyte* p1, int p2);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* vm_so_load(sbyte* p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void vm_so_free(void* p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int vm_dir_open(vm_dir** p0, sbyte* p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern int __CxxQueryExceptionSize();

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int __CxxDetectRethrow(void* p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void __CxxUnregisterExceptionObject(void* p0, int p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int __CxxExceptionFilter(void* p0, void* p1, int p2, void* p3);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* memset(void* p0, int p1, uint p2);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int __CxxRegisterExceptionObject(void* p0, void* p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* malloc(uint p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern IppStatus ippStaticInit();

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void free(void* p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe byte* ippsMalloc_8u(int p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void ippsFree(void* p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* memcpy(void* p0, void* p1, uint p2);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe IppStatus ippsCopy_16s(short* p0, short* p1, int p2);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe IppStatus ippsMuLawToLin_8u16s(byte* p0, short* p1, int p2);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe short* ippsMalloc_16s(int p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe IppStatus ippsLinToMuLaw_16s8u(short* p0, byte* p1, int p2);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe IppStatus ippsALawToLin_8u16s(byte* p0, short* p1, int p2);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe IppStatus ippsLinToALaw_16s8u(short* p0, byte* p1, int p2);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int vsprintf(sbyte* p0, sbyte* p1, sbyte* p2);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* @new(uint p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void delete(void* p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int fclose(_iobuf* p0);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int fseek(_iobuf* p0, int p1, int p2);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int ftell(_iobuf* p0);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe IppStatus ippsZero_8u(byte* p0, int p1);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe uint fwrite(void* p0, uint p1, uint p2, _iobuf* p3);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe uint fread(void* p0, uint p1, uint p2, _iobuf* p3);

	[DllImport("", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe _iobuf* fopen(sbyte* p0, sbyte* p1);

	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool IsSafeForManagedCode()
	{
		bool result;

		// Returns true if either reason value is still uint.MaxValue. Trace: with
		// __native_dllmain_reason at 1 and __native_vcclrit_reason at uint.MaxValue, the last
		// branch runs and gives false.
		if (__native_dllmain_reason == uint.MaxValue)
		{
			result = true;
		}
		else if (__native_vcclrit_reason != uint.MaxValue)
		{
			result = true;
		}
		else
		{
			result = __native_dllmain_reason != 1u && __native_dllmain_reason != 0u;
		}

		return result;
	}

	/// <summary>
	/// Ignores cookie and always returns 0; the KeepAlive call has no effect on the result.
	/// </summary>
	unsafe internal static int DoNothing(void* cookie)
	{
		GC.KeepAlive(2147483647);
		return 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool NeedsInitialization()
	{
		// True when ex() holds and bb is false, or when ey() holds, bd is false and
		// __native_startup_state is 0.
		return (ex() && !bb || ey() && !bd && (int)__native_startup_state == 0);
	}

	/// <summary>
	/// Each Reset method puts exactly one shared field back to its zero value.
	/// </summary>
	internal static void ResetDomainInitialized() => domainInitialized = 0;

	internal static void ResetDomainUninitialized() => domainUninitialized = 0;

	internal static void ResetIsDefaultDomain() => isDefaultDomain = false;

	internal static void ResetPerAppDomainState() => perAppDomainState = (b.Progress.State)0;

	internal static void ResetNativeState() => nativeState = (b.Progress.State)0;

	internal static void ResetPerProcessState() => perProcessState = (b.Progress.State)0;

	internal static void ResetVtablesState() => vtablesState = (b.Progress.State)0;

	unsafe internal static void InitializeDefaultAppDomain(b.LanguageSupport* languageSupport)
	{
		// The message is stored before the call, so a catch that reads GetHandleTarget reports the
		// text for the step that failed.
		SetHandleTarget((c*)languageSupport, "The C++ module failed to load while attempting to initialize the default appdomain.\n");
		fa();
	}

	[DebuggerStepThrough]
	unsafe internal static void InitializeUninitializer(b.LanguageSupport* languageSupport)
	{
		SetHandleTarget((c*)languageSupport, "The C++ module failed to load during registration for the unload events.\n");
		// Passes DomainUnload to hl after storing the message for this step.
		hl(DomainUnload);
	}

	internal static void UninitializeAppDomain() => _app_exit_callback();

	unsafe internal static int UninitializeDefaultDomain(void* cookie)
	{
		// Runs the exit callback before clearing the flags. _cexit and the reset of
		// __native_startup_state happen only when bh was set, and bh is then cleared so a later
		// call skips them.
		_exit_callback();
		bb = false;

		if (bh)
		{
			_cexit();
			__native_startup_state = 0;
			bh = false;
		}

		bd = false;
		return 0;
	}

	[PrePrepareMethod]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	internal static void DomainUnload(object source, EventArgs arguments)
	{
		// Both checks must pass. Because the exchange happens atomically, a second unload event
		// for the same domain finds 1 and skips the teardown.
		if (domainInitialized != 0 && Interlocked.Exchange(ref domainUninitialized, 1) == 0)
		{
			// The drop is computed before the app exit callback runs, but fr runs only afterwards
			// and only for the caller that brought the counter to zero.
			bool flag = Interlocked.Decrement(ref be) == 0;
			_app_exit_callback();

			if (flag)
			{
				fr();
			}
		}
	}

	[DebuggerStepThrough]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	unsafe internal static void Cleanup(b.LanguageSupport* languageSupport, Exception innerException)
	{
		try
		{
			// This undoes the increment made in Initialize. Whatever the outcome,
			// UninitializeAppDomain runs next.
			bool flag = Interlocked.Decrement(ref be) == 0;
			UninitializeAppDomain();

			if (flag)
			{
				fr();
			}
		}
		catch (Exception exception)
		{
			hk(innerException, exception);
		}
		catch
		{
			hk(innerException, null);
		}
	}

	[DebuggerStepThrough]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	unsafe internal static void Initialize(b.LanguageSupport* languageSupport)
	{
		// Records whether be was raised, so Cleanup lowers it only when the matching increment
		// really happened.
		bool flag = false;
		RuntimeHelpers.PrepareConstrainedRegions();

		try
		{
			SetHandleTarget((c*)languageSupport, "The C++ module failed to load.\n");
			RuntimeHelpers.PrepareConstrainedRegions();

			try
			{
			}
			finally
			{
				Interlocked.Increment(ref be);
				flag = true;
			}

			// Any exception from here or from the message step lands in the catches below. They
			// report the message held in the handle at that moment.
			fo(languageSupport);
		}
		catch (Exception innerException)
		{
			if (flag)
			{
				Cleanup(languageSupport, innerException);
			}

			hi(GetHandleTarget((c*)languageSupport), innerException);
		}
		catch
		{
			if (flag)
			{
				Cleanup(languageSupport, null);
			}

			hi(GetHandleTarget((c*)languageSupport), (Exception)null);
		}
	}

	/// <summary>
	/// Returns the same pointer so construction can be chained.
	/// </summary>
	unsafe internal static b.LanguageSupport* ConstructLanguageSupport(b.LanguageSupport* languageSupport)
	{
		ConstructHandle((c*)languageSupport);
		return languageSupport;
	}

	unsafe internal static void DestroyLanguageSupport(b.LanguageSupport* languageSupport) => DestroyHandle((c*)languageSupport);

	[DebuggerStepThrough]
	unsafe internal static c* ConstructHandle(c* root)
	{
		// Allocates a handle with a null target and writes it as an int into the first four bytes
		// of root. SetHandleTarget, GetHandleTarget and DestroyHandle read it from there, so this
		// call must come first.
		IntPtr hObj = (IntPtr)GCHandle.Alloc(null);
		*((int*)root) = (int)hObj.ToPointer();
		return root;
	}

	[DebuggerStepThrough]
	unsafe internal static void DestroyHandle(c* root)
	{
		// Frees the handle and zeroes the slot, leaving root in the state seen before
		// ConstructHandle.
		IntPtr handle = new IntPtr(*((int*)root));
		((GCHandle)handle).Free();
		*((int*)root) = 0;
	}

	[DebuggerStepThrough]
	unsafe internal static c* SetHandleTarget(c* root, string tt)
	{
		// Replaces the handle's target with tt. The handle's own value and the slot in root do not
		// change.
		IntPtr handle = new IntPtr(*((int*)root));
		GCHandle gcHandle = (GCHandle)handle;
		gcHandle.Target = tt;
		return root;
	}

	unsafe internal static string GetHandleTarget(c* root)
	{
		IntPtr handle = new IntPtr(*((int*)root));
		// Returns null if the target was never set, because ConstructHandle allocates with a null
		// target.
		return (string)((GCHandle)handle).Target;
	}

	[DebuggerStepThrough]
	unsafe internal static ValueType GetLockHandle()
	{
		ValueType result;

		// Wraps the stored pointer back into a GCHandle and boxes it, or returns null when nothing
		// is stored.
		if (lockPointer == null)
		{
			result = null;
		}
		else
		{
			IntPtr value = new IntPtr(lockPointer);
			result = (ValueType)GCHandle.FromIntPtr(value);
		}

		return result;
	}

	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool IsLockInitialized()
	{
		// The lock counts as initialized exactly when gd() returns non-null.
		return !(gd() == null);
	}

	[DebuggerStepThrough]
	unsafe internal static void AddLockRef()
	{
		// On first use, this clears lockPointer, passes a fresh object to gc and resets the count.
		// The increment below then leaves the count at 1.
		if (!IsLockInitialized())
		{
			object m_dummyObj = new object();
			lockPointer = null;
			gc(m_dummyObj);
			lockRefCount = 0;
		}

		lockRefCount += 1;
	}

	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool InitializeLock()
	{
		// Adds a reference, then reports whether the lock now exists; callers only go on when this
		// is true.
		AddLockRef();
		return IsLockInitialized();
	}

	[DebuggerStepThrough]
	internal static void RemoveLockRef()
	{
		// Every successful InitializeLock needs one matching call here. The call that reaches 0
		// runs ge.
		lockRefCount = lockRefCount - 1;

		if (lockRefCount == 0)
		{
			ge();
		}
	}

	[DebuggerStepThrough]
	unsafe internal static int _initatexit_m()
	{
		bool flag = true;
		int num = 0;

		// If the lock is not available, nothing is allocated and the method returns 0.
		if (InitializeLock() == flag)
		{
			// 128 bytes hold 32 slots of 4 bytes each, which is why bl is set to 32. bn starts
			// equal to bm, so the list is empty.
			IntPtr intPtr = Marshal.AllocHGlobal(128);
			bm = (delegate*<void>*)_encode_pointer(intPtr.ToPointer());
			bn = bm;
			bl = 32u;
			num = 1;
		}

		return num;
	}

	[DebuggerStepThrough]
	unsafe internal static int _initatexit_app_domain()
	{
		bool flag = true;
		int result;

		// Same setup as _initatexit_m, but applied to the app-domain list fields. This method
		// returns 1 even when the lock is not available.
		if (InitializeLock() == flag)
		{
			IntPtr intPtr = Marshal.AllocHGlobal(128);
			__onexitbegin_app_domain = (delegate*<void>*)_encode_pointer(intPtr.ToPointer());
			__onexitend_app_domain = __onexitbegin_app_domain;
			__exit_list_size_app_domain = 32u;
		}

		result = 1;
		return result;
	}

	[DebuggerStepThrough]
	internal static ModuleHandle GetThisModuleHandle()
	{
		// Uses the module that contains the ThisModule type as the scope for token lookups.
		return typeof(b.ThisModule).Module.ModuleHandle;
	}

	[DebuggerStepThrough]
	unsafe internal static delegate*<void*> ResolveMethodPointer(delegate*<void*> methodToken)
	{
		// The incoming pointer value is read as a metadata method token, resolved in this module,
		// and the method's native entry point is returned.
		IntPtr functionPointer = GetThisModuleHandle().ResolveMethodHandle((int)(void*)methodToken).GetFunctionPointer();
		return (delegate*<void*>)functionPointer.ToPointer();
	}

	internal static int GetFormatsInfoVersion()
	{
		// Always returns 256.
		int result = 256;
		return result;
	}

	internal static int FormatDetailsMatch(int SrcDetails, int RefDetails)
	{
		// Returns 1 when bits 0 through 5 of both values agree; the bits-4-and-5 test also covers
		// the separate bit-4 test. Example: 0x25 and 0x65 differ only in bit 6, so the result is
		// 1.
		return ((SrcDetails & 3) == (RefDetails & 3) && (SrcDetails >> 2 & 1) == (RefDetails >> 2 & 1) && (SrcDetails >> 3 & 1) == (RefDetails >> 3 & 1) && (SrcDetails >> 4 & 1) == (RefDetails >> 4 & 1) && (SrcDetails >> 4 & 3) == (RefDetails >> 4 & 3)) ? 1 : 0;
	}

	/// <summary>
	/// Clears offsets 76 and 92, then stores the TryToFindStatic result at 76. Returns 0 when that
	/// result is non-zero, otherwise -1. Offset 92 stays 0, so FreeUSCSharedObjects has nothing to
	/// free afterwards.
	/// </summary>
	unsafe internal static int LoadStaticUSCCodecByName(LoadedCodec* codec)
	{
		*(int*)((byte*)codec + 76) = 0;
		*(int*)((byte*)codec + 92) = 0;
		*(int*)((byte*)codec + 76) = TryToFindStatic((sbyte*)codec);
		return (*(int*)((byte*)codec + 76) != 0) ? 0 : -1;
	}

	unsafe internal static void FreeUSCSharedObjects(LoadedCodec* codec)
	{
		// Frees the shared object at offset 92 only when it is set, and zeroes the slot so a
		// repeat call does nothing.
		if (*(int*)((byte*)codec + 92) != 0)
		{
			vm_so_free((void*)*(int*)((byte*)codec + 92));
			*(int*)((byte*)codec + 92) = 0;
		}
	}

	unsafe internal static void DestroySpeechCodec(CSpeechCodec* codec)
	{
		// Each of the three buffers at offsets 48, 52 and 56 is freed only when non-zero and is
		// zeroed afterwards, so calling this twice frees nothing twice.
		if (0 != *(int*)((byte*)codec + 48))
		{
			ippsFree((void*)*(int*)((byte*)codec + 48));
			*(int*)((byte*)codec + 48) = 0;
		}

		if (0 != *(int*)((byte*)codec + 52))
		{
			ippsFree((void*)*(int*)((byte*)codec + 52));
			*(int*)((byte*)codec + 52) = 0;
		}

		if (0 != *(int*)((byte*)codec + 56))
		{
			ippsFree((void*)*(int*)((byte*)codec + 56));
			*(int*)((byte*)codec + 56) = 0;
		}

		// Offset 4 points to a loaded-codec block. Its parameters at offset 72 are released first,
		// then its shared object, and then the block itself with free.
		if (0 != *(int*)((byte*)codec + 4))
		{
			USCFree((_USCParams*)(*(int*)((byte*)codec + 4) + 72));
			FreeUSCSharedObjects((LoadedCodec*)*(int*)((byte*)codec + 4));

			if (*(int*)((byte*)codec + 4) != 0)
			{
				free((void*)*(int*)((byte*)codec + 4));
				*(int*)((byte*)codec + 4) = 0;
			}
		}
	}

	unsafe internal static ushort GetUSCCodecId(CSpeechCodec* codec, ushort nCodecTag)
	{
		ushort result;

		// The table depends on whether offset 92 is set. Tags 100 and 101 give the same id either
		// way, while each other known tag gives a value one higher when offset 92 is set. Example:
		// tag 7 gives 29346 with it set and 29345 without. Unknown tags give 0.
		if (*(int*)((byte*)codec + 92) != 0)
		{
			switch (nCodecTag)
			{
				case 6:
					result = 29344;
					break;
				case 7:
					result = 29346;
					break;
				case 100:
					result = 29280;
					break;
				case 101:
					result = 29217;
					break;
				default:
				{
					if (nCodecTag == 131)
					{
						result = 29339;
					}
					else if (nCodecTag == 31266)
					{
						result = 29333;
					}
					else if (nCodecTag == 41220)
					{
						result = 29335;
					}
					else
					{
						result = 0;
					}

					break;
				}
			}
		}
		else
		{
			switch (nCodecTag)
			{
				case 6:
					result = 29343;
					break;
				case 7:
					result = 29345;
					break;
				case 100:
					result = 29280;
					break;
				case 101:
					result = 29217;
					break;
				default:
				{
					if (nCodecTag == 131)
					{
						result = 29338;
					}
					else if (nCodecTag == 31266)
					{
						result = 29332;
					}
					else if (nCodecTag == 41220)
					{
						result = 29334;
					}
					else
					{
						result = 0;
					}

					break;
				}
			}
		}

		return result;
	}

	/// <summary>
	/// Fills three ints of the bitstream at offsets 4, 8 and 12. Returns 4102 for an unknown tag or
	/// for an unlisted bitrate. In the bitrate case, offsets 8 and 12 have already been written.
	/// </summary>
	unsafe internal static int SetBitstreamFormat(
		CSpeechCodec* codec,
		USC_Bitstream* pBitstream,
		ushort CodecTag,
		int bitrate)
	{
		int result = 0;

		switch (CodecTag)
		{
			// Tags 6 and 7 ignore bitrate and use fixed values.
			case 6:
			case 7:
				*(int*)((byte*)pBitstream + 8) = 3;
				*(int*)((byte*)pBitstream + 4) = 80;
				*(int*)((byte*)pBitstream + 12) = 64000;
				break;
			// The bitrate must match one of the listed values exactly. For example, 7400 sets
			// offset 4 to 19, while 7000 returns 4102.
			case 31266:
				*(int*)((byte*)pBitstream + 8) = 0;
				*(int*)((byte*)pBitstream + 12) = bitrate;

				switch (bitrate)
				{
					case 5900:
						*(int*)((byte*)pBitstream + 4) = 15;
						break;
					case 5150:
						*(int*)((byte*)pBitstream + 4) = 13;
						break;
					case 4750:
						*(int*)((byte*)pBitstream + 4) = 12;
						break;
					default:
					{
						if (bitrate == 6700)
						{
							*(int*)((byte*)pBitstream + 4) = 17;
						}
						else if (bitrate == 7400)
						{
							*(int*)((byte*)pBitstream + 4) = 19;
						}
						else if (bitrate == 7950)
						{
							*(int*)((byte*)pBitstream + 4) = 20;
						}
						else if (bitrate == 10200)
						{
							*(int*)((byte*)pBitstream + 4) = 26;
						}
						else if (bitrate == 12200)
						{
							*(int*)((byte*)pBitstream + 4) = 31;
						}
						else
						{
							result = 4102;
						}

						break;
					}
				}
				break;
			case 41220:
				*(int*)((byte*)pBitstream + 8) = 0;
				*(int*)((byte*)pBitstream + 12) = bitrate;

				switch (bitrate)
				{
					case 6600:
						*(int*)((byte*)pBitstream + 4) = 17;
						break;
					case 8850:
						*(int*)((byte*)pBitstream + 4) = 23;
						break;
					case 12650:
						*(int*)((byte*)pBitstream + 4) = 32;
						break;
					case 15850:
						*(int*)((byte*)pBitstream + 4) = 40;
						break;
					case 19850:
						*(int*)((byte*)pBitstream + 4) = 50;
						break;
					case 23050:
						*(int*)((byte*)pBitstream + 4) = 58;
						break;
					default:
					{
						if (bitrate == 14250)
						{
							*(int*)((byte*)pBitstream + 4) = 36;
						}
						else if (bitrate == 18250)
						{
							*(int*)((byte*)pBitstream + 4) = 46;
						}
						else if (bitrate == 23850)
						{
							*(int*)((byte*)pBitstream + 4) = 60;
						}
						else
						{
							result = 4102;
						}

						break;
					}
				}
				break;
			// Any bitrate is accepted here, and integer division truncates. Example: 16000 gives
			// 20 at offset 4, and 6300 gives 7.
			case 100:
				*(int*)((byte*)pBitstream + 8) = 0;
				*(int*)((byte*)pBitstream + 4) = bitrate / 800;
				*(int*)((byte*)pBitstream + 12) = bitrate;
				break;
			// Tag 131 ignores bitrate and uses fixed values.
			case 131:
				*(int*)((byte*)pBitstream + 8) = 3;
				*(int*)((byte*)pBitstream + 4) = 10;
				*(int*)((byte*)pBitstream + 12) = 8000;
				break;
			default:
				result = 4102;
				break;
		}

		return result;
	}

	/// <summary>
	/// When bUSCFormat is non-zero, writes a 6-byte header in front of the frame at pDst. This
	/// header is the exact layout that USCDecoderPreProcessFrame reads back.
	/// </summary>
	unsafe internal static int USCEncoderPostProcessFrame(
		_USCParams* uscPrms,
		sbyte* pSrc,
		sbyte* pDst,
		USC_PCMStream* @in,
		USC_Bitstream* @out,
		int bUSCFormat)
	{
		byte headerByte;
		int result = 0;

		if (bUSCFormat != 0)
		{
			// Bytes 0 to 2 hold the low 24 bits of offset 12, high byte first, and byte 3 holds
			// the low byte of offset 8. Example: 12200 is 0x002FA8, giving 0x00, 0x2F, 0xA8.
			headerByte = (byte)(*(int*)((byte*)@out + 12) >> 16);
			*pDst = (sbyte)(headerByte & byte.MaxValue);
			headerByte = (byte)(*(int*)((byte*)@out + 12) >> 8);
			*(pDst + 1) = (sbyte)(headerByte & byte.MaxValue);
			*(pDst + 2) = (sbyte)(*(int*)((byte*)@out + 12) & byte.MaxValue);
			*(pDst + 3) = (sbyte)(*(int*)((byte*)@out + 8));
			// Bytes 4 and 5 hold the low 16 bits of offset 4, high byte first. Example: 31 gives
			// 0x00, 0x1F.
			headerByte = (byte)((ushort)*(int*)((byte*)@out + 4) >> 8);
			*(pDst + 4) = (sbyte)(headerByte & byte.MaxValue);
			*(pDst + 5) = (sbyte)(*(int*)((byte*)@out + 4) & byte.MaxValue);
		}

		if (bUSCFormat != 0)
		{
			// The returned length includes the header. Example: a 31-byte frame returns 37 with
			// the header and 31 without.
			result = *(int*)((byte*)@out + 4) + 6;
		}
		else
		{
			result = *(int*)((byte*)@out + 4);
		}

		return result;
	}

	/// <summary>
	/// Reverses the encoder header. It rebuilds offsets 12, 8 and 4 from the six source bytes and
	/// points the bitstream's first int past the header and the PCM stream's first int at pDst. It
	/// always returns 6, the number of bytes consumed.
	/// </summary>
	unsafe internal static int USCDecoderPreProcessFrame(_USCParams* uscPrms, sbyte* pSrc,
		sbyte* pDst, USC_Bitstream* @in, USC_PCMStream* @out)
	{
		*(int*)((byte*)@in + 12) = (byte)*pSrc << 16 | (byte)*(pSrc + 1) << 8 | (byte)*(pSrc + 2);
		*(int*)((byte*)@in + 8) = *(pSrc + 3);
		*(int*)((byte*)@in + 4) = (byte)*(pSrc + 4) << 8 | (byte)*(pSrc + 5);
		*(int*)@in = (int)(pSrc + 6);
		*(int*)@out = (int)pDst;
		return 6;
	}

	unsafe internal static int USCDecoderPostProcessFrame(_USCParams* uscPrms, sbyte* pSrc, sbyte* pDst,
		USC_Bitstream* @in, USC_PCMStream* @out)
	{
		// Returns the int at offset 4 of the output stream; the other arguments are not read.
		return *(int*)((byte*)@out + 4);
	}

	unsafe internal static int USCClear(_USCParams* uscPrms)
	{
		*(int*)((byte*)uscPrms + 8) = 0;
		*(int*)((byte*)uscPrms + 12) = 0;
		*(int*)uscPrms = 0;
		return 0;
	}

	/// <summary>
	/// Matches the header written by USCEncoderPostProcessFrame and consumed by
	/// USCDecoderPreProcessFrame.
	/// </summary>
	internal static int USCGetFrameHeaderSize() => 6;

	unsafe internal static int USC_CvtToLinear(
		int framesize,
		int PCMType,
		sbyte** inputBuffer,
		int* pLen)
	{
		// PCM types 0 and 1 pass through unchanged. Types 6 and 7 expand each 8-bit sample to 16
		// bits in a new buffer of twice the length plus framesize.
		if (PCMType > 1)
		{
			int len = *pLen << 1;
			// Example: *pLen of 160 and framesize of 320 allocate 640 bytes; the conversion fills
			// the first 320, and *pLen becomes 320.
			byte* pDst = ippsMalloc_8u(len + framesize);

			if (pDst == null)
			{
				return -1;
			}

			if (PCMType == 6)
			{
				ippsALawToLin_8u16s((byte*)(*inputBuffer), (short*)pDst, *pLen);
			}
			else if (PCMType == 7)
			{
				ippsMuLawToLin_8u16s((byte*)(*inputBuffer), (short*)pDst, *pLen);
			}
			else
			{
				// For any other type above 1, the new buffer is released and -1 is returned. The
				// caller's buffer and length stay as they were.
				ippsFree((void*)pDst);
				return -1;
			}

			// The old buffer is released with ippsFree, so it must have come from the same
			// allocator. On success, the caller's pointer is replaced by the new buffer.
			ippsFree((void*)*inputBuffer);
			*inputBuffer = (sbyte*)pDst;
			*pLen = len;
		}

		return 0;
	}

	unsafe internal static int USC_CvtToLaw(_USCParams* uscPrms, int PCMType, sbyte* inputBuffer, int* pLen)
	{
		if (PCMType > 1)
		{
			// Works in place, halving the byte count: 320 bytes of 16-bit samples become 160 bytes
			// of 8-bit samples.
			int len = *pLen >> 1;

			if (PCMType == 6)
			{
				ippsLinToALaw_16s8u((short*)inputBuffer, (byte*)inputBuffer, len);
			}
			else if (PCMType == 7)
			{
				// For type 7, samples are read from a temporary copy instead of from the buffer
				// being written. Allocation failure returns -1 with nothing changed.
				short* ptr = ippsMalloc_16s(len);

				if (ptr == null)
				{
					return -1;
				}

				ippsCopy_16s((short*)inputBuffer, ptr, len);
				ippsLinToMuLaw_16s8u(ptr, (byte*)inputBuffer, len);
				ippsFree((void*)ptr);
			}
			else
			{
				// Unknown types above 1 return -1, and *pLen is left unchanged.
				return -1;
			}

			*pLen = len;
		}

		return 0;
	}

	unsafe internal static void* DeleteSpeechCodec(CSpeechCodec* codec, uint flags)
	{
		DestroySpeechCodec(codec);

		// Only bit 0 of flags decides whether the memory itself is released. The same pointer
		// value is returned either way.
		if ((flags & 1u) != 0u)
		{
			delete((void*)codec);
		}

		return (void*)codec;
	}

	unsafe internal static int SCRelease(uint hCodec)
	{
		// The handle value is used directly as the codec pointer. A zero handle returns 4100; any
		// other handle is torn down and deleted, and 0 is returned.
		CSpeechCodec* codec = (CSpeechCodec*)hCodec;
		int result = 0;

		if (codec == null)
		{
			result = 4100;
		}
		else
		{
			DeleteSpeechCodec(codec, 1u);
		}

		return result;
	}

	/// <summary>
	/// Sets the flag at offset 4 that WavFileWrite checks on its first write. It clears the stream
	/// handle at offset 8, which read, write and close all test, and it zeroes the counters at 32,
	/// 36 and 40.
	/// </summary>
	unsafe internal static void InitWavFile(_WaveFileParams* wfParams)
	{
		*(int*)((byte*)wfParams + 4) = 1;
		*(int*)((byte*)wfParams + 8) = 0;
		*(int*)((byte*)wfParams + 32) = 0;
		*(int*)((byte*)wfParams + 36) = 0;
		*(int*)((byte*)wfParams + 40) = 0;
	}

	unsafe internal static int WavFileRead(_WaveFileParams* wfParams, void* Data, int size)
	{
		int result;

		// Returns -1 when no stream is open; otherwise returns the number of bytes fread reports,
		// which may be fewer than size.
		if (*(int*)((byte*)wfParams + 8) == 0)
		{
			result = -1;
		}
		else
		{
			int num = (int)fread(Data, 1u, (uint)size, (_iobuf*)*(int*)((byte*)wfParams + 8));
			result = num;
		}

		return result;
	}

	unsafe internal static int WavFileWrite(_WaveFileParams* wfParams, void* Data, int size)
	{
		int result;

		// On the first write to an open stream, the flag is cleared, the stream moves to byte 48,
		// offset 36 is set to 44 and offset 32 to 0.
		if (*(int*)((byte*)wfParams + 4) != 0 && *(int*)((byte*)wfParams + 8) != 0)
		{
			*(int*)((byte*)wfParams + 4) = 0;
			int num = 48;
			fseek((_iobuf*)*(int*)((byte*)wfParams + 8), num, 0);
			*(int*)((byte*)wfParams + 36) = num - 4;
			*(int*)((byte*)wfParams + 32) = 0;
		}

		if (*(int*)((byte*)wfParams + 8) == 0)
		{
			result = -1;
		}
		else
		{
			// Both counters grow by size even when fwrite writes fewer bytes. Example: a first
			// write of 320 bytes leaves offset 32 at 320 and offset 36 at 364.
			int num2 = (int)fwrite(Data, 1u, (uint)size, (_iobuf*)*(int*)((byte*)wfParams + 8));
			*(int*)((byte*)wfParams + 36) += size;
			*(int*)((byte*)wfParams + 32) += size;
			result = num2;
		}

		return result;
	}

	unsafe internal static int WavFileClose(_WaveFileParams* wfParams)
	{
		// Closes only an open stream and then zeroes the handle, so a second call just zeroes it
		// again and still returns 0.
		if (*(int*)((byte*)wfParams + 8) != 0)
		{
			fclose((_iobuf*)*(int*)((byte*)wfParams + 8));
		}

		*(int*)((byte*)wfParams + 8) = 0;
		return 0;
	}
}
