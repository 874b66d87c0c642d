/*
 * Helpers that read and write native structures through raw pointers and fixed byte offsets,
 * treating each flag word as one 32-bit int that is tested, set, cleared or copied as a whole. The
 * init and reset routines zero-fill whole blocks with FillMemory, and the destroy routines tear
 * down embedded parts in a set order. The TextView routines share state through one block of view
 * memory: state flags at offset 1724, update flags at 1728, layout mode at 1720, and the current
 * range entry and computed range fields near 1944 and 2021. UpdateCurrentEntry runs
 * RecalculateRange, then UpdateScrollInfo, then RequestUpdate, so later steps see the freshly
 * computed range.
 */
using System;
using System.Runtime.InteropServices;

internal partial class Module1
{
	/// <summary>
	/// True only when both bit 2 and bit 4 are set, since 6 is 2|4; flags 7 gives true, flags 2
	/// gives false.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsComplete(ItemEntry.Flags* flags) {
		bool result = Module1.HasAllFlags(flags, 6U);
		return result;
	}

	/// <summary>
	/// Succeeds only when every bit of the mask is present; a mask of 0 always gives true because
	/// any value ANDed with 0 equals 0.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAllFlags(ItemEntry.Flags* flags, uint mask) {
		int result;
		if ((*(int*)flags & (int)mask) == (int)mask) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	/// <summary>
	/// The item's flags word sits 8 bytes into ItemEntry, and all four item helpers here use that
	/// same offset, so a layout change must update all of them together.
	/// </summary>
	internal unsafe static void MarkItem(ItemEntry* item) {
		Module1.Mark((ItemEntry.Flags*)((byte*)item + 8));
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsItemMarked(ItemEntry* item) {
		bool result = Module1.IsMarked((ItemEntry.Flags*)((byte*)item + 8));
		return result;
	}

	internal unsafe static void UnmarkItem(ItemEntry* item) {
		Module1.Unmark((ItemEntry.Flags*)((byte*)item + 8));
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsItemComplete(ItemEntry* item) {
		bool result = Module1.IsComplete((ItemEntry.Flags*)((byte*)item + 8));
		return result;
	}

	/// <summary>
	/// Looks only at the lowest bit of the RangeEntry flags word and ignores the others.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSet(RangeEntry.Flags* flags) {
		bool result = (*(int*)flags & 1) != 0;
		return result;
	}

	/// <summary>
	/// Copies the whole 4-byte word and returns the target, so the call can be chained like an
	/// assignment.
	/// </summary>
	internal unsafe static RangeEntry.Flags* Assign(RangeEntry.Flags* target, RangeEntry.Flags* source) {
		*(int*)target = *(int*)source;
		return target;
	}

	/// <summary>
	/// Tears down the header at the start of the record, then the body 28 bytes in, then zeroes the
	/// single byte at offset 56.
	/// </summary>
	internal unsafe static void DestroyRecord(Record* record) {
		Module1.DestroyHeader((RecordHeader*)record);
		Module1.DestroyBody((RecordBody*)((byte*)record + 28));
		*((byte*)record + 56) = 0;
	}

	/// <summary>
	/// -2 is ~1, so only bit 0 is cleared and every other bit is kept.
	/// </summary>
	internal unsafe static void ClearFirstFlag(ExtendedRecord.Flags* flags) {
		*(int*)flags = (*(int*)flags & -2);
	}

	/// <summary>
	/// Destroys the base part first, then the Record embedded 32 bytes in, and only then calls
	/// ResetExtendedRecord on the whole record.
	/// </summary>
	internal unsafe static void DestroyExtendedRecord(ExtendedRecord* record) {
		Module1.DestroyRecordBase((RecordBase*)record);
		Module1.DestroyRecord((Record*)((byte*)record + 32));
		Module1.ResetExtendedRecord(record);
	}

	/// <summary>
	/// Zeroes the two head words at offsets 0 and 4 without calling FreeNodes; use ClearList when
	/// the list may still hold nodes.
	/// </summary>
	internal unsafe static void ResetList(ListHead* list) {
		*(int*)list = 0;
		*(int*)((byte*)list + 4) = 0;
	}

	/// <summary>
	/// FreeNodes receives the head cast to ListNode**, so it reads the first head word as the node
	/// pointer; that word is zeroed only afterwards by ResetList.
	/// </summary>
	internal unsafe static void ClearList(ListHead* list) {
		Module1.FreeNodes((ListNode**)list);
		Module1.ResetList(list);
	}

	/// <summary>
	/// Only zeroes the head and returns it, so it suits fresh memory, not a list that already holds
	/// nodes.
	/// </summary>
	internal unsafe static ListHead* InitList(ListHead* list) {
		Module1.ResetList(list);
		return list;
	}

	internal unsafe static void DestroyList(ListHead* list) {
		Module1.ClearList(list);
	}

	/// <summary>
	/// Zero-fills all 40 bytes of the buffer.
	/// </summary>
	internal unsafe static void ResetBuffer(WorkBuffer* buffer) {
		Module1.FillMemory((void*)buffer, 0, 40U);
	}

	internal unsafe static WorkBuffer* InitBuffer(WorkBuffer* buffer) {
		Module1.ResetBuffer(buffer);
		return buffer;
	}

	internal unsafe static void DestroyBuffer(WorkBuffer* buffer) {
	}

	internal unsafe static LayoutInfo.Flags* InitLayoutFlags(LayoutInfo.Flags* flags) {
		*(int*)flags = 0;
		return flags;
	}

	/// <summary>
	/// The fill must come first, or it would overwrite the -1 written at offset 136 afterwards.
	/// </summary>
	internal unsafe static void ResetLayoutInfo(LayoutInfo* info) {
		Module1.FillMemory((void*)info, 0, 164U);
		*(int*)((byte*)info + 136) = -1;
	}

	internal unsafe static void DestroyLayoutInfo(LayoutInfo* info) {
	}

	internal unsafe static void ResetCache(MeasureCache* cache) {
		Module1.FillMemory((void*)cache, 0, 120U);
	}

	internal unsafe static MeasureCache* InitCache(MeasureCache* cache) {
		Module1.ResetCache(cache);
		return cache;
	}

	internal unsafe static void DestroyCache(MeasureCache* cache) {
	}

	/// <summary>
	/// Zeroes the first 104 bytes plus the ints at 104 and 112; bytes 108–111 and 116–119 keep
	/// their values, unlike ResetCache, which zeroes all 120.
	/// </summary>
	internal unsafe static void ClearCache(MeasureCache* cache) {
		Module1.FillMemory((void*)cache, 0, 104U);
		*(int*)((byte*)cache + 104) = 0;
		*(int*)((byte*)cache + 112) = 0;
	}

	/// <summary>
	/// Passes the first int of the handle as a plain value, not the handle pointer itself.
	/// </summary>
	internal unsafe static void InvokePrimary(NativeHandle* handle, NativeItem* item, int value) {
		Module1.PrimaryCall(*(int*)handle, item, value);
	}

	internal unsafe static void InvokeSecondary(NativeHandle* handle, NativeItem* item, int value) {
		Module1.SecondaryCall(*(int*)handle, item, value);
	}

	/// <summary>
	/// Each clear helper ANDs with the complement of its bit, written as a negative constant: -2 is
	/// ~1, -3 is ~2, -5 is ~4, and so on.
	/// </summary>
	internal unsafe static void ClearStateBit1(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -2);
	}

	internal unsafe static void SetStateBit2(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 2);
	}

	internal unsafe static void ClearStateBit2(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -3);
	}

	internal unsafe static void ClearStateBit4(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -5);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBit4(TextView.StateFlags* flags) {
		int result;
		if ((*(int*)flags & 4) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetStateBit8(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 8);
	}

	internal unsafe static void ClearStateBit8(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -9);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBit8(TextView.StateFlags* flags) {
		int result;
		if ((*(int*)flags & 8) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	/// <summary>
	/// Sets bit 64 when value is true and clears it with ~64 (-65) otherwise; no other bit changes.
	/// </summary>
	internal unsafe static void SetStateBit64(TextView.StateFlags* flags, [MarshalAs(UnmanagedType.U1)] bool value) {
		if (value) {
			*(int*)flags = (*(int*)flags | 64);
		} else {
			*(int*)flags = (*(int*)flags & -65);
		}
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBit64(TextView.StateFlags* flags) {
		int result;
		if ((*(int*)flags & 64) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void ClearStateBit128(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -129);
	}

	internal unsafe static void SetStateBit256(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 256);
	}

	internal unsafe static void ClearStateBit256(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -257);
	}

	internal unsafe static void SetStateBit512(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 512);
	}

	internal unsafe static void ClearStateBit512(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -513);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBit512(TextView.StateFlags* flags) {
		int result;
		if ((*(int*)flags & 512) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetStateBit8192(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 8192);
	}

	internal unsafe static void ClearStateBit8192(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -8193);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBit8192(TextView.StateFlags* flags) {
		int result;
		if ((*(int*)flags & 8192) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetStateBit16384(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 16384);
	}

	internal unsafe static void ClearStateBit16384(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -16385);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBit16384(TextView.StateFlags* flags) {
		int result;
		if ((*(int*)flags & 16384) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	/// <summary>
	/// The bool overload can set or clear bit 32768; the overload without a value below can only
	/// set it.
	/// </summary>
	internal unsafe static void SetStateBit32768(TextView.StateFlags* flags, [MarshalAs(UnmanagedType.U1)] bool value) {
		if (value) {
			*(int*)flags = (*(int*)flags | 32768);
		} else {
			*(int*)flags = (*(int*)flags & -32769);
		}
	}

	internal unsafe static void SetStateBit32768(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 32768);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBit32768(TextView.StateFlags* flags) {
		int result;
		if ((*(int*)flags & 32768) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetStateBit65536(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 65536);
	}

	/// <summary>
	/// XOR flips bit 65536, so two calls restore the original state.
	/// </summary>
	internal unsafe static void ToggleStateBit65536(TextView.StateFlags* flags) {
		*(int*)flags ^= 65536;
	}

	/// <summary>
	/// 18 is 16|2, so this is true when either bit is set, not only when both are.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateBits18(TextView.StateFlags* flags) {
		bool result = Module1.HasAnyState(flags, 18U);
		return result;
	}

	/// <summary>
	/// 384 is 256|128, so both bits are set together; the clear below uses ~384 (-385).
	/// </summary>
	internal unsafe static void SetStateBits384(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags | 384);
	}

	internal unsafe static void ClearStateBits384(TextView.StateFlags* flags) {
		*(int*)flags = (*(int*)flags & -385);
	}

	/// <summary>
	/// 19 is 16|2|1, so one call clears those three bits.
	/// </summary>
	internal unsafe static void ClearStateBits19(TextView.StateFlags* flags) {
		Module1.ClearState(flags, 19U);
	}

	internal unsafe static TextView.StateFlags* InitState(TextView.StateFlags* flags) {
		*(int*)flags = 0;
		return flags;
	}

	/// <summary>
	/// Overwrites the whole state word with the pointed-to value and returns the flags so the call
	/// can be chained.
	/// </summary>
	internal unsafe static TextView.StateFlags* AssignState(TextView.StateFlags* flags, uint* value) {
		*(int*)flags = *(int*)value;
		return flags;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyState(TextView.StateFlags* flags, uint mask) {
		bool result;
		if ((*(int*)flags & (int)mask) != 0) {
			result = true;
		} else {
			result = false;
		}
		return result;
	}

	internal unsafe static void ClearState(TextView.StateFlags* flags, uint mask) {
		*(int*)flags &= ~(int)mask;
	}

	internal unsafe static void SetUpdateBit1(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 1);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit1(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 1) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	/// <summary>
	/// Overwrites the whole word with 2 and drops every other update bit, unlike the other setters,
	/// which OR bits in.
	/// </summary>
	internal unsafe static void SetUpdateOnlyBit2(TextView.UpdateFlags* flags) {
		*(int*)flags = 2;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit2(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 2) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit4(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 4) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetUpdateBit8(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 8);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit8(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 8) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetUpdateBit16(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 16);
	}

	internal unsafe static void ClearUpdateBit16(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags & -17);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit16(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 16) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit32(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 32) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetUpdateBit64(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 64);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit64(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 64) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void SetUpdateBit128(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 128);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBit128(TextView.UpdateFlags* flags) {
		int result;
		if ((*(int*)flags & 128) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	/// <summary>
	/// 12 is 8|4; HasUpdateBits12 below is true when either of those bits is set.
	/// </summary>
	internal unsafe static void SetUpdateBits12(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 12);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBits12(TextView.UpdateFlags* flags) {
		bool result = Module1.HasAnyUpdate(flags, 12U);
		return result;
	}

	/// <summary>
	/// 60 is 32|16|8|4; HasUpdateBits60 below tests whether any of them is set.
	/// </summary>
	internal unsafe static void SetUpdateBits60(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 60);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasUpdateBits60(TextView.UpdateFlags* flags) {
		bool result = Module1.HasAnyUpdate(flags, 60U);
		return result;
	}

	/// <summary>
	/// 78 is 64|8|4|2.
	/// </summary>
	internal unsafe static void SetUpdateBits78(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 78);
	}

	/// <summary>
	/// 34 is 32|2, 38 is 32|4|2, 42 is 32|8|2, 62 is 32|16|8|4|2, 3 is 2|1 and 130 is 128|2; each
	/// helper ORs its mask in and keeps existing bits.
	/// </summary>
	internal unsafe static void SetUpdateBits34(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 34);
	}

	internal unsafe static void SetUpdateBits38(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 38);
	}

	internal unsafe static void SetUpdateBits42(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 42);
	}

	internal unsafe static void SetUpdateBits62(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 62);
	}

	internal unsafe static void SetUpdateBits3(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 3);
	}

	internal unsafe static void SetUpdateBits130(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 130);
	}

	/// <summary>
	/// The Alt setters OR in the same masks as their counterparts, 3, 38 and 34.
	/// </summary>
	internal unsafe static void SetUpdateBits3Alt(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 3);
	}

	internal unsafe static void SetUpdateBits38Alt(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 38);
	}

	internal unsafe static void SetUpdateBits34Alt(TextView.UpdateFlags* flags) {
		*(int*)flags = (*(int*)flags | 34);
	}

	internal unsafe static TextView.UpdateFlags* InitUpdate(TextView.UpdateFlags* flags) {
		*(int*)flags = 0;
		return flags;
	}

	/// <summary>
	/// One overload takes the value directly and the other reads it through a pointer; both replace
	/// the whole word.
	/// </summary>
	internal unsafe static TextView.UpdateFlags* AssignUpdate(TextView.UpdateFlags* flags, uint value) {
		*(int*)flags = (int)value;
		return flags;
	}

	internal unsafe static TextView.UpdateFlags* AssignUpdate(TextView.UpdateFlags* flags, uint* value) {
		*(int*)flags = *(int*)value;
		return flags;
	}

	/// <summary>
	/// Returns only the bits present in both words, for example 38 &amp; 12 gives 4.
	/// </summary>
	internal unsafe static uint MaskUpdate(TextView.UpdateFlags* flags, uint* mask) {
		uint result = (uint)(*(int*)flags & *(int*)mask);
		return result;
	}

	/// <summary>
	/// Compares the entire word, so an extra bit on either side makes it unequal.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool UpdateEquals(TextView.UpdateFlags* flags, uint* value) {
		int result;
		if (*(int*)flags == *(int*)value) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool UpdateDiffers(TextView.UpdateFlags* flags, uint* value) {
		int result;
		if (*(int*)flags != *(int*)value) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyUpdate(TextView.UpdateFlags* flags, uint mask) {
		int result;
		if ((*(int*)flags & (int)mask) != 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	internal unsafe static void AddUpdate(TextView.UpdateFlags* flags, uint mask) {
		*(int*)flags = (*(int*)flags | (int)mask);
	}

	/// <summary>
	/// ORs every bit of the other word into this one and leaves other unchanged.
	/// </summary>
	internal unsafe static void MergeUpdate(TextView.UpdateFlags* flags, TextView.UpdateFlags* other) {
		*(int*)flags = (*(int*)flags | *(int*)other);
	}

	/// <summary>
	/// Reads the int at view + 2904 + (index + 12) * 4, so index 0 reads offset 2952 and index 1
	/// reads 2956; the index is not range-checked here.
	/// </summary>
	internal unsafe static uint GetSlotValue(TextView* view, uint index) {
		uint result = (uint)(*(int*)((byte*)view + 2904 + (int)((index + 12U) * 4U)));
		return result;
	}

	/// <summary>
	/// Reads one byte per slot at view + 2976 + index + 12, so index 0 reads offset 2988; any
	/// nonzero byte counts as set.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSlotSet(TextView* view, uint index) {
		bool result = *((byte*)view + 2976 + (int)(index + 12U)) != 0;
		return result;
	}

	/// <summary>
	/// True only when slot 0 is clear and the int at offset 1700 holds int.MinValue; either
	/// condition failing gives false.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsUnassigned(TextView* view) {
		int result;
		if (!Module1.IsSlotSet(view, 0U) && *(int*)((byte*)view + 1700) == int.MinValue) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	/// <summary>
	/// Clears the measure cache at 1736 and state bit 128 before calling UpdateView, which runs
	/// only in enabled layout mode and so sees the cleared state.
	/// </summary>
	internal unsafe static void ResetCachedState(TextView* view) {
		Module1.ClearCache((MeasureCache*)((byte*)view + 1736));
		Module1.ClearStateBit128((TextView.StateFlags*)((byte*)view + 1724));
		if (Module1.IsEnabled((LayoutMode*)((byte*)view + 1720))) {
			Module1.UpdateView(view);
		}
	}

	/// <summary>
	/// True only when GetCount returns zero.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsEmpty(TextView* view) {
		int result;
		if ((int)Module1.GetCount(view) == 0) {
			result = 1;
		} else {
			result = 0;
		}
		return result != 0;
	}

	/// <summary>
	/// Passes the address of the pointer field at offset 2900, so ReleaseResource can act on the
	/// field itself.
	/// </summary>
	internal unsafe static void ReleaseResources(TextView* view) {
		Module1.ReleaseResource((Resource**)((byte*)view + 2900));
	}

	/// <summary>
	/// Returns an address inside the view block, offset 2133; the second item sits 12 bytes later
	/// at 2145.
	/// </summary>
	internal unsafe static ItemEntry* GetFirstItem(TextView* view) {
		ItemEntry* result = (ItemEntry*)((byte*)view + 2133);
		return result;
	}

	internal unsafe static ItemEntry* GetSecondItem(TextView* view) {
		ItemEntry* result = (ItemEntry*)((byte*)view + 2145);
		return result;
	}

	/// <summary>
	/// Returns the same addresses as GetFirstItem and GetSecondItem.
	/// </summary>
	internal unsafe static ItemEntry* GetFirstItemAlt(TextView* view) {
		ItemEntry* result = (ItemEntry*)((byte*)view + 2133);
		return result;
	}

	internal unsafe static ItemEntry* GetSecondItemAlt(TextView* view) {
		ItemEntry* result = (ItemEntry*)((byte*)view + 2145);
		return result;
	}

	/// <summary>
	/// Pre-increment: the stored count is bumped first and the new value returned, so 5 becomes 6
	/// and 6 is returned.
	/// </summary>
	internal unsafe static TextView.Counter Increment(TextView.Counter* counter) {
		*(int*)counter = *(int*)counter + 1;
		TextView.Counter result = (TextView.Counter)(*(int*)counter);
		return result;
	}

	/// <summary>
	/// Syncs the current range entry index at 1944, with its start at 1956 and end at 1960, to the
	/// source value at 472, and raises update flags; with layout mode off, it only reports pending
	/// work.
	/// </summary>
	internal unsafe static void UpdateCurrentEntry(TextView* view) {
		if (Module1.IsEnabled((LayoutMode*)((byte*)view + 1720))) {
			// When either int at 28 or 60 is nonzero, no entry is selected; a set index is dropped
			// and the range recomputed.
			if (*(int*)((byte*)view + 28) != 0 || *(int*)((byte*)view + 60) != 0) {
				if (*(int*)((byte*)view + 1944) != 0) {
					*(int*)((byte*)view + 1944) = 0;
					Module1.RecalculateRange(view);
					Module1.UpdateScrollInfo(view);
					Module1.RequestUpdate((TextView.UpdateFlags*)((byte*)view + 1728));
				}
			} else {
				uint key = (uint)(*(int*)((byte*)view + 448));
				// If the source is not available, the entry and its range are reset and update bit
				// 1 raised.
				if (!Module1.IsAvailable((ViewSource*)((byte*)view + 12)) || *(int*)((byte*)view + 448) != (int)key) {
					*(int*)((byte*)view + 1944) = 0;
					*(int*)((byte*)view + 1956) = 0;
					*(int*)((byte*)view + 1960) = 0;
					Module1.SetUpdateBit1((TextView.UpdateFlags*)((byte*)view + 1728));
				} else if (*(int*)((byte*)view + 1944) != *(int*)((byte*)view + 472)) {
					*(int*)((byte*)view + 1944) = *(int*)((byte*)view + 472);
					// Entries are 1-based and 52 bytes each from the base at 1932, so index 3
					// reads base + 104; 0 or an index above the count at 1940 resets instead.
					if (*(int*)((byte*)view + 1944) != 0 && (uint)(*(int*)((byte*)view + 1944)) <= (uint)(*(int*)((byte*)view + 1940))) {
						// End becomes the entry's first int and start that value minus the int at
						// entry + 12, so 500 and 120 give start 380.
						RangeEntry* entry = (RangeEntry*)(*(int*)((byte*)view + 1932) + *(int*)((byte*)view + 1944) * 52 - 52);
						*(int*)((byte*)view + 1960) = *(int*)entry;
						*(int*)((byte*)view + 1956) = *(int*)entry - *(int*)((byte*)entry + 12);
						Module1.RecalculateRange(view);
						Module1.UpdateScrollInfo(view);
						Module1.RequestUpdate((TextView.UpdateFlags*)((byte*)view + 1728));
					} else {
						*(int*)((byte*)view + 1944) = 0;
						*(int*)((byte*)view + 1956) = 0;
						*(int*)((byte*)view + 1960) = 0;
						Module1.SetUpdateBit1((TextView.UpdateFlags*)((byte*)view + 1728));
					}
				}
			}
		} else if (!Module1.HasStateBit512((TextView.StateFlags*)((byte*)view + 1724)) && !Module1.ApplyChanges(view)) {
			if (Module1.IsLoaded((ViewSource*)((byte*)view + 12))) {
				Module1.SetUpdateBits12((TextView.UpdateFlags*)((byte*)view + 1728));
			}
			if (*(int*)((byte*)view + 1968) != 0) {
				Module1.SetUpdateBit128((TextView.UpdateFlags*)((byte*)view + 1728));
			}
		}
	}

	/// <summary>
	/// Stores the control pointer as an int at offset 1732 and returns false when the control's
	/// state is 0, which also clears the field and sets the int at 1924 to 1.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool SetLinkedControl(TextView* view, LinkedControl* control) {
		bool flag = true;
		if (*(int*)((byte*)view + 1732) != 0) {
			// Passing the control already stored changes nothing unless its state has dropped to
			// 0, and it skips both the notify and the invalidate.
			if (*(int*)((byte*)view + 1732) == (int)control) {
				if (Module1.GetControlState(control) == 0) {
					*(int*)((byte*)view + 1732) = 0;
					*(int*)((byte*)view + 1924) = 1;
					flag = false;
				}
				return flag;
			}
			// A different control is being replaced, so Notify with 1043 and the int at view + 4
			// is sent before the field changes.
			Module1.Notify(view, 1043U, 0U, *(int*)((byte*)view + 4), 0);
		}
		// A null control is stored as 0 and still counts as success, with the view invalidated.
		if (control == null || Module1.GetControlState(control) != 0) {
			*(int*)((byte*)view + 1732) = (int)control;
			Module1.Invalidate(view, true);
		} else {
			*(int*)((byte*)view + 1732) = 0;
			*(int*)((byte*)view + 1924) = 1;
			flag = false;
		}
		return flag;
	}

	/// <summary>
	/// Runs only when the source is both visible and valid; it copies the position at 392 into 1872
	/// before checking it.
	/// </summary>
	internal unsafe static void CheckPositionChange(TextView* view) {
		if (Module1.IsVisible((ViewSource*)((byte*)view + 12)) && Module1.IsValid((ViewSource*)((byte*)view + 12))) {
			Module1.CopyPosition((PositionInfo*)((byte*)view + 1872), (PositionInfo*)((byte*)view + 392));
			if (Module1.IsPositionValid((PositionInfo*)((byte*)view + 1872))) {
				// When the position flag no longer matches the state flag, bit 65536 is flipped to
				// match, then an update is requested and changes applied; the result of
				// ApplyChanges is ignored.
				if (Module1.GetPositionFlag((PositionInfo*)((byte*)view + 1872)) != Module1.GetStateFlag((TextView.StateFlags*)((byte*)view + 1724))) {
					Module1.ToggleStateBit65536((TextView.StateFlags*)((byte*)view + 1724));
					Module1.RequestUpdate((TextView.UpdateFlags*)((byte*)view + 1728));
					Module1.ApplyChanges(view);
				}
			}
		}
	}

	/// <summary>
	/// Does nothing when the 28-byte position block fails the pointer check; otherwise bit 256 of
	/// the int at +24 is always cleared.
	/// </summary>
	internal unsafe static void AdjustWindowPosition(TextView* view, WindowPosition* position) {
		if (!Module1.IsInvalidPointer((void*)position, 28U)) {
			*(int*)((byte*)position + 24) = (*(int*)((byte*)position + 24) & -257);
			// A nonzero value at view offset 1260 goes into +20 in enabled layout mode and into
			// +16 otherwise; zero leaves both untouched.
			if (*(int*)((byte*)view + 1260) != 0) {
				if (Module1.IsEnabled((LayoutMode*)((byte*)view + 1720))) {
					*(int*)((byte*)position + 20) = *(int*)((byte*)view + 1260);
				} else {
					*(int*)((byte*)position + 16) = *(int*)((byte*)view + 1260);
				}
			}
		}
	}

	/// <summary>
	/// Stores the extent in pixels at offset 2268, then ORs in update bits 38 (32|4|2).
	/// </summary>
	internal unsafe static void UpdateExtent(TextView* view) {
		*(int*)((byte*)view + 2268) = Module1.ToPixels(Module1.GetExtent((LayoutMode*)((byte*)view + 1720)));
		Module1.SetUpdateBits38((TextView.UpdateFlags*)((byte*)view + 1728));
	}

	/// <summary>
	/// Zero inputs take defaults: a step of 0 becomes 100, a zero high half of steps becomes 10 and
	/// a zero low half becomes 1; steps 0x00050003 gives 5 and 3.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool SetStepSizes(TextView* view, uint step, int steps) {
		uint num;
		if (step != 0U) {
			num = step;
		} else {
			num = 100U;
		}
		ushort num2 = (ushort)((uint)steps >> 16 & 65535U);
		uint num3;
		if (num2 != 0) {
			num3 = (uint)num2;
		} else {
			num3 = 10U;
		}
		ushort num4 = (ushort)((uint)steps & 65535U);
		uint num5;
		if (num4 != 0) {
			num5 = (uint)num4;
		} else {
			num5 = 1U;
		}
		// Update bits are raised only when at least one of the three stored values changes; the
		// method always returns true.
		if (*(int*)((byte*)view + 2208) != (int)num || *(int*)((byte*)view + 2212) != (int)num3 || *(int*)((byte*)view + 2216) != (int)num5) {
			*(int*)((byte*)view + 2208) = (int)num;
			*(int*)((byte*)view + 2212) = (int)num3;
			*(int*)((byte*)view + 2216) = (int)num5;
			Module1.SetUpdateBits34Alt((TextView.UpdateFlags*)((byte*)view + 1728));
		}
		return true;
	}

	/// <summary>
	/// Rebuilds the twelve range ints from 2021 to 2065 and returns true only when the start at
	/// 2045 or the end at 2053 differs from before.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool RecalculateRange(TextView* view) {
		int result;
		int previousStart = *(int*)((byte*)view + 2045);
		int previousEnd = *(int*)((byte*)view + 2053);
		*(int*)((byte*)view + 2021) = 0;
		*(int*)((byte*)view + 2025) = 0;
		*(int*)((byte*)view + 2029) = 0;
		*(int*)((byte*)view + 2033) = 0;
		*(int*)((byte*)view + 2037) = 0;
		*(int*)((byte*)view + 2041) = 0;
		*(int*)((byte*)view + 2045) = 0;
		*(int*)((byte*)view + 2049) = 0;
		*(int*)((byte*)view + 2053) = 0;
		*(int*)((byte*)view + 2057) = 0;
		*(int*)((byte*)view + 2061) = 0;
		*(int*)((byte*)view + 2065) = 0;
		// Outside enabled layout mode every field stays zero, so the result is true only if the
		// old start or end was nonzero.
		if (Module1.IsEnabled((LayoutMode*)((byte*)view + 1720))) {
			*(int*)((byte*)view + 2053) = *(int*)((byte*)view + 1764);
			*(int*)((byte*)view + 2029) = *(int*)((byte*)view + 2053);
			// With start 380 and end 500, and 2000 zero, both pairs get 380 and 500, and both
			// length fields at 2037 and 2061 get 120.
			if (*(int*)((byte*)view + 1944) != 0 && *(int*)((byte*)view + 28) == 0 && *(int*)((byte*)view + 60) == 0 && Module1.IsLoaded((ViewSource*)((byte*)view + 12))) {
				*(int*)((byte*)view + 2045) = *(int*)((byte*)view + 1956);
				*(int*)((byte*)view + 2021) = *(int*)((byte*)view + 2045);
				*(int*)((byte*)view + 2053) = *(int*)((byte*)view + 1960);
				*(int*)((byte*)view + 2029) = *(int*)((byte*)view + 2053);
			}
			// A nonzero int at 2000 shifts start and end to the ints at 2012 and 2016 plus the
			// base start at 2021.
			if (*(int*)((byte*)view + 2000) != 0) {
				*(int*)((byte*)view + 2045) = *(int*)((byte*)view + 2012) + *(int*)((byte*)view + 2021);
				*(int*)((byte*)view + 2053) = *(int*)((byte*)view + 2016) + *(int*)((byte*)view + 2021);
			}
			*(int*)((byte*)view + 2037) = *(int*)((byte*)view + 2029) - *(int*)((byte*)view + 2021);
			*(int*)((byte*)view + 2061) = *(int*)((byte*)view + 2053) - *(int*)((byte*)view + 2045);
		}
		if (previousStart == *(int*)((byte*)view + 2045) && previousEnd == *(int*)((byte*)view + 2053)) {
			result = 0;
		} else {
			result = 1;
		}
		return result != 0;
	}
}
