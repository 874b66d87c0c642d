/*
 * Provides Module1 helpers for sizing and filling character buffers, for tracking module load and
 * unload state, and for keeping reference counts and GC-handle slots. InitializeNativeModule
 * stores a failure message in the module's GC-handle slot and raises the shared counter nf.
 * OnDomainUnload and HandleUnloadException lower nf and call ᜐ once it reaches zero.
 * EnsureNativeObject and ReleaseNativeObject keep the count nw, which InitCallbackBuffer and
 * InitCallbackTable rely on before they allocate their 128-byte tables. The Native* structs and
 * ImageControl are thin wrappers that pass their arguments on to Module1.
 */
using NorvoZo;
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using Microsoft.VisualC;
using System.Runtime.ConstrainedExecution;
using System.Threading;
using System.Runtime.InteropServices;

internal partial class Module1
		{
		internal static unsafe void* AllocWideStringCopy(void* source, int singleString)
			{
			void* result=null;
			if (source!=null)
				{
				char* text=(char*)ᜂ(source);
				if (text!=null)
					{
					uint length;
					if (singleString!=0)
						{
						length=(uint)abr(text);
						}
					else
						{
						char* cursor=text;
						length=0u;
						while (*cursor!=0)
							{
							while (*cursor++!=0)
								{
								length+=1u;
								}
							length+=1u;
							}
						}
					result=ᜀ(2u, (length+1u)*2u);
					if (result!=null)
						{
						sbyte* target=(sbyte*)ᜂ(result);
						// length is reused to hold the call's return value, and zero is treated as
						// failure below.
						length=(uint)ᜀ(0u, 0u, text, (int)length+1, target, ((int)length+1)*2, null, null);
						aag(result);
						if (length==0u)
							{
							aaf(result);
							result=null;
							}
						}
					// source gets aag only when ᜂ returned non-null, but it gets aaf whenever
					// source is non-null.
					aag(source);
					}
				aaf(source);
				}
			return result;
			}

		/// <summary>
		/// With a target, the result is written into target, using the GetStringLength count plus
		/// one as the limit. Without a target, the result goes into a temporary buffer, and
		/// converted*2 bytes are copied back over text itself, so text's storage must hold that
		/// many bytes. The method returns 0 on failure and 1 otherwise, and a null text still
		/// returns 1.
		/// </summary>
		internal static unsafe int CopyStringInto(void* text, char* target)
			{
			int result=1;
			if (text!=null)
				{
				uint length=(uint)zp((sbyte*)text);
				if (target!=null)
					{
					uint count=GetStringLength((sbyte*)text);
					if (ᜀ(0u, 0u, (sbyte*)text, (int)length+1, target, (int)count+1)==0)
						{
						result=0;
						*target='\0';
						}
					}
				else
					{
					char* buffer=(char*)ᜁ(64u, (length+1u)*2u);
					if (buffer!=null)
						{
						int converted=ᜀ(0u, 0u, (sbyte*)text, (int)length+1, buffer, (int)length+1);
						if (converted!=0)
							{
							ᜀ(text, (void*)buffer, (uint)(converted*2));
							}
						else
							{
							result=0;
							*(short*)text=0;
							}
						ov((void*)buffer);
						}
					else
						{
						result=0;
						}
					}
				}
			else if (target!=null)
				{
				*target='\0';
				}
			return result;
			}

		/// <summary>
		/// The method allocates (length+1)*2 bytes. Empty input skips the call and returns a buffer
		/// holding only a terminator. On a zero return the buffer is freed and null is returned, so
		/// callers own any non-null result.
		/// </summary>
		internal static unsafe char* ToWideString(uint codePage, sbyte* text)
			{
			char* result=null;
			if (text!=null)
				{
				uint length=(uint)zp(text);
				result=(char*)ᜁ(64u, (length+1u)*2u);
				if (result!=null)
					{
					if (*text==0)
						{
						*result='\0';
						}
					else if (ᜀ(codePage, 0u, text, (int)length+1, result, (int)length+1)==0)
						{
						ov((void*)result);
						result=null;
						}
					}
				}
			return result;
			}

		internal static unsafe char* AllocBuffer(uint count)
			{
			// count*2 is unchecked, so a count above uint.MaxValue/2 wraps to a smaller request.
			char* result=(char*)ᜁ(64u, count*2u);
			return result;
			}

		/// <summary>
		/// The method counts how many times zn advances p before a zero byte, so an empty string
		/// gives 0.
		/// </summary>
		internal static unsafe uint GetStringLength(sbyte* p)
			{
			uint num=0u;
			while (*(sbyte*)p!=0)
				{
				num+=1u;
				p=zn(p);
				}
			uint result=num;
			return result;
			}

		/// <summary>
		/// Bit 0 of y decides whether x is freed. x is returned either way, so callers must not use
		/// it after passing an odd y.
		/// </summary>
		internal static unsafe void* FinalizeObject(Connection* x, uint y)
			{
			ᜃ(x);
			if ((y & 1u)!=0u)
				{
				FreeMemory2((void*)x);
				}
			return (void*)x;
			}

		internal static unsafe void AdjustRectangle(Connection* connection, ByteRange* rect, int numerator, int denominator)
			{
			// rect is read as four consecutive ints, and each is replaced by the same call with
			// numerator and denominator.
			int* values=(int*)rect;
			values[0]=ᜀ(values[0], numerator, denominator);
			values[1]=ᜀ(values[1], numerator, denominator);
			values[2]=ᜀ(values[2], numerator, denominator);
			values[3]=ᜀ(values[3], numerator, denominator);
			}

		/// <summary>
		/// The bits 1, 2 and 4 of mb guard the lazy loading of mc, me and mh. Each bit is set
		/// before its call and cleared in the finally block if the call throws, so the next call
		/// retries. The result is a multiple of 65536, and 0 means the kind was not recognised.
		/// </summary>
		internal static unsafe int GetObjectKind(Connection* connection, uint handle)
			{
			int result=0;
			if ((mb & 1u)==0u)
				{
				mb |= 1u;
				bool flag=false;
				try
					{
					mc=ᜀ(3u, 5u, 4u);
					flag=true;
					}
				finally
					{
					if (!flag)
						{
						mb &= 4294967294u;
						}
					}
				}
			if ((mb & 2u)==0u)
				{
				mb |= 2u;
				bool flag2=false;
				try
					{
					me=ᜀ(3u, 5u, 5u);
					flag2=true;
					}
				finally
					{
					if (!flag2)
						{
						mb &= 4294967293u;
						}
					}
				}
			if ((mb & 4u)==0u)
				{
				mb |= 4u;
				bool flag3=false;
				try
					{
					mh=ᜀ(3u, 5u, 6u);
					flag3=true;
					}
				finally
					{
					if (!flag3)
						{
						mb &= 4294967291u;
						}
					}
				}
			switch (oj(handle))
				{
				case 3:
					// mh is compared first, so a handle matching more than one cached value gets
					// 65536. Unmatched kind-3 handles also get 65536.
					if (handle==mh)
						{
						result=65536;
						}
					else if (handle==mc)
						{
						result=393216;
						}
					else if (handle==me)
						{
						result=458752;
						}
					else
						{
						result=65536;
						}
					break;
				case 4:
					// The subtraction is unsigned, so a value of 0 wraps and matches no case,
					// leaving the result at 0. A value of 7 maps to case 6 and gives 131072.
					switch (ᜂ(handle)-1u)
						{
						case 0:
							result=65536;
							break;
						case 6:
							result=131072;
							break;
						case 40:
							result=196608;
							break;
						case 41:
							result=262144;
							break;
						case 42:
							result=327680;
							break;
						case 54:
							result=2097152;
							break;
						}
					break;
				}
			return result;
			}

		[return: MarshalAs(UnmanagedType.U1)]
		internal static bool IsUnloadPending()
			{
			// The result is false only when ᥕ is uint.MaxValue and ᥛ is 0 or 1.
			if (ᥛ==uint.MaxValue)
				{
				return true;
				}
			if (ᥕ!=uint.MaxValue)
				{
				return true;
				}
			return ᥛ!=1u && ᥛ!=0u;
			}

		internal static unsafe int KeepObjectAlive(void* obj)
			{
			GC.KeepAlive(int.MaxValue);
			return 0;
			}

		[return: MarshalAs(UnmanagedType.U1)]
		internal static bool ShouldReinitialize()
			{
			// The first clause applies when nc is false. The second needs ne false and ᥘ equal to
			// zero.
			return (rl() && !nc) || (rs() && !ne && ᥘ==0);
			}

		internal static void ResetLoadState()
			{
			// OnDomainUnload does nothing while mu is zero.
			mu=0;
			}

		internal static void ResetUnloadGuard()
			{
			// mk is the one-time guard swapped in OnDomainUnload, and zeroing it lets that body
			// run again.
			mk=0;
			}

		internal static void ClearPendingFlag()
			{
			mp=false;
			}

		internal static void ClearPrimaryState()
			{
			mx=0;
			}

		internal static void ClearSecondaryState()
			{
			ms=0;
			}

		internal static void ClearTertiaryState()
			{
			na=0;
			}

		internal static void ClearQuaternaryState()
			{
			mn=0;
			}

		internal static unsafe void ReportInitFailure(NativeModule* module)
			{
			// The message goes into the module's GC-handle slot, where GetHandleTarget later reads
			// it when reporting a failure.
			SetHandleTarget((NativeHandleSlot*)module, "The C++ module failed to load while attempting to initialize the default appdomain.\n");
			ᜎ();
			}

		[DebuggerStepThrough]
		internal static unsafe void ReportRegistrationFailure(NativeModule* module)
			{
			SetHandleTarget((NativeHandleSlot*)module, "The C++ module failed to load during registration for the unload events.\n");
			// OnDomainUnload is passed to ᜀ after the message is set.
			ᜀ(new EventHandler(OnDomainUnload));
			}

		internal static void ReleaseUnloadHold()
			{
			yh();
			}

		internal static unsafe int CleanupDomain(void* obj)
			{
			xd();
			nc=false;
			// ᥘ is reset only on this path, which clears ni and calls od.
			if (ni)
				{
				od();
				ᥘ=0;
				ni=false;
				}
			ne=false;
			return 0;
			}

		[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
		[PrePrepareMethod]
		internal static void OnDomainUnload(object sender, EventArgs args)
			{
			// Interlocked.Exchange on mk lets only the first caller through, even when calls run
			// at the same time. The caller that takes nf to zero also calls ᜐ, after yh.
			if (mu!=0 && Interlocked.Exchange(ref mk, 1)==0)
				{
				bool last=Interlocked.Decrement(ref nf)==0;
				yh();
				if (last)
					{
					ᜐ();
					}
				}
			}

		[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
		[DebuggerStepThrough]
		internal static unsafe void HandleUnloadException(NativeModule* module, Exception previous)
			{
			// This path undoes the increment made in InitializeNativeModule. Any exception raised
			// while undoing it is passed to ᜀ together with the original one, and a non-CLS
			// exception is passed as null.
			try
				{
				bool last=Interlocked.Decrement(ref nf)==0;
				ReleaseUnloadHold();
				if (last)
					{
					ᜐ();
					}
				}
			catch (Exception e)
				{
				ᜀ(previous, e);
				}
			catch
				{
				ᜀ(previous, (Exception)null);
				}
			}

		[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
		[DebuggerStepThrough]
		internal static unsafe void InitializeNativeModule(NativeModule* module)
			{
			// flag records whether nf was raised, so the failure paths lower it only in that case.
			bool flag=false;
			RuntimeHelpers.PrepareConstrainedRegions();
			try
				{
				SetHandleTarget((NativeHandleSlot*)module, "The C++ module failed to load.\n");
				RuntimeHelpers.PrepareConstrainedRegions();
				// The increment runs in the finally block of a constrained region, so it cannot be
				// cut off between Interlocked.Increment and flag=true.
				try
					{
					}
				finally
					{
					Interlocked.Increment(ref nf);
					flag=true;
					}
				ᜆ(module);
				}
			catch (Exception e)
				{
				if (flag)
					{
					HandleUnloadException(module, e);
					}
				// The message reported is whatever the slot holds when the exception arrives.
				ᜀ(GetHandleTarget((NativeHandleSlot*)module), e);
				}
			catch
				{
				if (flag)
					{
					HandleUnloadException(module, null);
					}
				ᜀ(GetHandleTarget((NativeHandleSlot*)module), (Exception)null);
				}
			}

		internal static unsafe NativeModule* WrapNativeHandle(NativeModule* module)
			{
			AllocHandle((NativeHandleSlot*)module);
			return module;
			}

		internal static unsafe void ReleaseNativeHandle(NativeModule* module)
			{
			FreeHandle((NativeHandleSlot*)module);
			}

		[DebuggerStepThrough]
		internal static unsafe NativeHandleSlot* AllocHandle(NativeHandleSlot* obj)
			{
			// The handle value is stored in the first int of the slot. SetHandleTarget,
			// GetHandleTarget and FreeHandle read it back from there, so AllocHandle must run
			// first and FreeHandle only once.
			var intPtr=(IntPtr)GCHandle.Alloc(null);
			*(int*)obj=(int)intPtr;
			return obj;
			}

		[DebuggerStepThrough]
		internal static unsafe void FreeHandle(NativeHandleSlot* obj)
			{
			IntPtr value=new IntPtr(*(int*)obj);
			GCHandle gcHandle=(GCHandle)value;
			gcHandle.Free();
			*(int*)obj=0;
			}

		[DebuggerStepThrough]
		internal static unsafe NativeHandleSlot* SetHandleTarget(NativeHandleSlot* obj, string str)
			{
			IntPtr value=new IntPtr(*(int*)obj);
			GCHandle gcHandle=(GCHandle)value;
			gcHandle.Target=str;
			return obj;
			}

		internal static unsafe string GetHandleTarget(NativeHandleSlot* obj)
			{
			IntPtr value=new IntPtr(*(int*)obj);
			GCHandle gcHandle=(GCHandle)value;
			return (string)gcHandle.Target;
			}

		[SpecialName]
		internal static unsafe NativeStructQ* AssignNative(NativeStructQ* target, NativeStructQ* source)
			{
			// The method returns target without copying anything from source.
			return target;
			}

		[DebuggerStepThrough]
		internal static unsafe ValueType GetNativeValue()
			{
			// A null nv gives null.
			return (nv!=null) ? ((ValueType)GCHandle.FromIntPtr(new IntPtr(nv))) : null;
			}

		[DebuggerStepThrough]
		[return: MarshalAs(UnmanagedType.U1)]
		internal static bool HasNativeObject()
			{
			return qc()!=null;
			}

		[DebuggerStepThrough]
		internal static unsafe void EnsureNativeObject()
			{
			// When no object exists, a new one is created and nw restarts at 0, so this first call
			// leaves nw at 1. Each call must be matched by ReleaseNativeObject.
			if (!HasNativeObject())
				{
				object target=new object();
				nv=null;
				ᜀ(target);
				nw=0;
				}
			nw++;
			}

		[DebuggerStepThrough]
		[return: MarshalAs(UnmanagedType.U1)]
		internal static bool TryEnsureNativeObject()
			{
			EnsureNativeObject();
			return HasNativeObject();
			}

		[DebuggerStepThrough]
		internal static void ReleaseNativeObject()
			{
			// ᜑ runs only when the count returns exactly to zero.
			nw--;
			if (nw==0)
				{
				ᜑ();
				}
			}

		[DebuggerStepThrough]
		internal static unsafe int InitCallbackBuffer()
			{
			bool expected=true;
			int result=0;
			if (TryEnsureNativeObject()==expected)
				{
				// The 128-byte block is given 32 entries, which is 128 divided by 4. The start and
				// current pointers begin equal. The method returns 0 without allocating when the
				// object is unavailable.
				IntPtr intPtr=Marshal.AllocHGlobal(128);
				nt=(delegate*<void>*)pa(intPtr.ToPointer());
				nu=nt;
				nr=32u;
				result=1;
				}
			return result;
			}

		[DebuggerStepThrough]
		internal static unsafe int InitCallbackTable()
			{
			bool expected=true;
			// Unlike InitCallbackBuffer, this method returns 1 even when nothing was allocated.
			if (TryEnsureNativeObject()==expected)
				{
				IntPtr intPtr=Marshal.AllocHGlobal(128);
				nq=(delegate*<void>*)pa(intPtr.ToPointer());
				ns=nq;
				np=32u;
				}
			return 1;
			}

		[DebuggerStepThrough]
		internal static ModuleHandle GetModuleHandleOfNativeTypes()
			{
			return typeof(ej).Module.ModuleHandle;
			}

		[DebuggerStepThrough]
		internal static unsafe delegate*<void*> ResolveFunctionPointer(delegate*<void*> pFnIn)
			{
			ModuleHandle moduleHandle=GetModuleHandleOfNativeTypes();
			// pFnIn is treated as a metadata token in the module that defines ej. It is resolved
			// to a method handle, and that method's function pointer is returned.
			RuntimeMethodHandle runtimeMethodHandle=moduleHandle.ResolveMethodHandle((int)pFnIn);
			IntPtr functionPointer=runtimeMethodHandle.GetFunctionPointer();
			return (delegate*<void*>)functionPointer.ToPointer();
			}
		}

/// <summary>
/// Each of these structs has only a static Assign that forwards both pointers to Module1. For
/// NativeStructQ, the forwarded call copies nothing.
/// </summary>
[DebugInfoInPDB]
[NativeCppClass]
[MiscellaneousBits(64)]
internal struct NativeStructQ
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructQ* target, NativeStructQ* source)
		{
		Module1.AssignNative(target, source);
		}
	}

[DebugInfoInPDB]
[MiscellaneousBits(64)]
[NativeCppClass]
internal struct NativeStructR
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructR* target, NativeStructR* source)
		{
		Module1.ᜀ(target, source);
		}
	}

[MiscellaneousBits(64)]
[NativeCppClass]
[DebugInfoInPDB]
internal struct NativeStructS
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructS* target, NativeStructS* source)
		{
		Module1.ConcatSpan(target, source);
		}
	}

[NativeCppClass]
[DebugInfoInPDB]
[MiscellaneousBits(64)]
internal struct NativeStructU
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructU* target, NativeStructU* source)
		{
		Module1.MergeSpans(target, source);
		}
	}

[MiscellaneousBits(64)]
[NativeCppClass]
[DebugInfoInPDB]
internal struct NativeStructW
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructW* target, NativeStructW* source)
		{
		Module1.JoinAllocators(target, source);
		}
	}

[MiscellaneousBits(64)]
[DebugInfoInPDB]
[NativeCppClass]
internal struct NativeStructH
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructH* target, NativeStructH* source)
		{
		Module1.ᜀ(target, source);
		}
	}

[MiscellaneousBits(64)]
[NativeCppClass]
[DebugInfoInPDB]
internal struct NativeStructJ
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructJ* target, NativeStructJ* source)
		{
		Module1.ᜀ(target, source);
		}
	}

[NativeCppClass]
[MiscellaneousBits(64)]
[DebugInfoInPDB]
internal struct NativeStructP
	{
	[SpecialName]
	public static unsafe void Assign(NativeStructP* target, NativeStructP* source)
		{
		Module1.ᜀ(target, source);
		}
	}

namespace NorvoZo
	{
	/// <summary>
	/// Each member forwards its arguments unchanged to Module1 and returns that result directly.
	/// </summary>
	public class ImageControl
		{
		public static unsafe NativeWindowHandle* CreateControl(NativeWindowHandle* hWndParent, uint uiId, ByteRange* lprWnd, NativeCreateParams* lpExParams)
			{
			NativeWindowHandle* result=Module1.ᜀ(hWndParent, uiId, lprWnd, lpExParams);
			return result;
			}

		public static int FreeAllLibraries()
			{
			int result=Module1.py();
			return result;
			}

		public static int GetErrorCode()
			{
			int result=Module1.px();
			return result;
			}

		public static int GetVersion()
			{
			int result=Module1.rk();
			return result;
			}

		public static unsafe void* GetImportFilters()
			{
			void* result=Module1.pw();
			return result;
			}

		public static unsafe void* GetExportFilters()
			{
			void* result=Module1.rr();
			return result;
			}
		}
	}
