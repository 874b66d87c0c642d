/*
 * Provides bit operations on 32-bit flag words reached through pointers, and routines that work on
 * a large ឡ state block addressed by fixed byte offsets. Every flag helper reads or changes only
 * the first int at its pointer: single-bit tests, any-bit tests through TestMask, and field writes
 * through ReplaceBits, which clears a mask and then ORs in a value. The state routines turn the ឡ
 * pointer into a byte pointer and use offsets such as 1720 and 1724 for flag words, 2316 up to
 * 3516 for a table of 120-byte entries, and offsets from 3516 upward for the values read by
 * ReadValue. SetActive, PollStatus and OnNotify combine the flag word at offset 1724 with calls to
 * other Module1 members, so that word is state they all share.
 */
using Microsoft.VisualC;
using System.Runtime.InteropServices;

internal partial class Module1
{
	/// <summary>
	/// The single-bit tests on a ស word read it as a signed int; any non-zero AND counts as set, so
	/// the sign of the word never matters.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag4096(ស* flags)
	{
		bool result = (*(int*)flags & 4096) != 0;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag8192(ស* flags)
	{
		bool result = (*(int*)flags & 8192) != 0;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag16384(ស* flags)
	{
		bool result = (*(int*)flags & 16384) != 0;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf3(ស* flags)
	{
		// True if either of the two low bits is set: a word of 2 gives 2 & 3 = 2, so true, and a
		// word of 4 gives 0, so false.
		return Module1.TestMask(flags, 3U);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf1536(ស* flags)
	{
		return Module1.TestMask(flags, 1536U);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf9728(ស* flags)
	{
		// 9728 is 8192 + 1024 + 512, the same field that the SetField9728 setters write, so this
		// is true whenever any one of those three bits is set.
		return Module1.TestMask(flags, 9728U);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf264(ស* flags)
	{
		return Module1.TestMask(flags, 264U);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf9216(ស* flags)
	{
		return Module1.TestMask(flags, 9216U);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf6648(ស* flags)
	{
		return Module1.TestMask(flags, 6648U);
	}

	/// <summary>
	/// Keeps only the low 15 bits: a word of 0x18005 becomes 5.
	/// </summary>
	internal unsafe static void AndMask32767(ស* flags)
	{
		*(int*)flags &= 32767;
	}

	internal unsafe static void AndMask3(ស* flags)
	{
		*(int*)flags &= 3;
	}

	internal unsafe static void SetField3To1(ស* flags)
	{
		// Through ReplaceBits, a word of 6 (binary 110) becomes 6 & ~3 = 4, then 4 | 1 = 5, so bit
		// 4 survives and only the two-bit field changes.
		Module1.ReplaceBits(flags, 3U, 1U);
	}

	internal unsafe static void SetField3To2(ស* flags)
	{
		Module1.ReplaceBits(flags, 3U, 2U);
	}

	internal unsafe static void SetField264To8(ស* flags)
	{
		// 264 is 256 + 8, so SetField264To8 and SetField264To256 each set one of the two bits and
		// clear the other.
		Module1.ReplaceBits(flags, 264U, 8U);
	}

	internal unsafe static void SetField264To256(ស* flags)
	{
		Module1.ReplaceBits(flags, 264U, 256U);
	}

	internal unsafe static void SetField9728To512(ស* flags)
	{
		// Each SetField9728 setter leaves exactly one of the bits 512, 1024 or 8192 set, so
		// HasFlag8192 reports whether the last setter used was SetField9728To8192, provided only
		// these setters wrote the field.
		Module1.ReplaceBits(flags, 9728U, 512U);
	}

	internal unsafe static void SetField9728To1024(ស* flags)
	{
		Module1.ReplaceBits(flags, 9728U, 1024U);
	}

	internal unsafe static void SetField9728To8192(ស* flags)
	{
		Module1.ReplaceBits(flags, 9728U, 8192U);
	}

	/// <summary>
	/// Copies the whole word from other and returns flags itself, so the result can be used in a
	/// further expression.
	/// </summary>
	internal unsafe static ស* Assign(ស* flags, ស* other)
	{
		*(int*)flags = *(int*)other;
		return flags;
	}

	/// <summary>
	/// The uint source is read through an int pointer, so its bit pattern is copied unchanged.
	/// </summary>
	internal unsafe static ស* Assign(ស* flags, uint* value)
	{
		*(int*)flags = *(int*)value;
		return flags;
	}

	internal unsafe static ស* OrAssign(ស* flags, ស* other)
	{
		*(int*)flags |= *(int*)other;
		return flags;
	}

	/// <summary>
	/// Returns the AND of the two words as uint and leaves flags unchanged.
	/// </summary>
	internal unsafe static uint And(ស* flags, uint* value)
	{
		uint result = (uint)(*(int*)flags & *(int*)value);
		return result;
	}

	/// <summary>
	/// A non-zero result has a set bit wherever the two words differ.
	/// </summary>
	internal unsafe static uint Xor(ស* flags, ស* other)
	{
		uint result = (uint)(*(int*)flags ^ *(int*)other);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreEqual(ស* flags, ស* other)
	{
		bool result = *(int*)flags == *(int*)other;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreEqual(ស* flags, uint* value)
	{
		bool result = *(int*)flags == *(int*)value;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreNotEqual(ស* flags, uint* value)
	{
		bool result = *(int*)flags != *(int*)value;
		return result;
	}

	/// <summary>
	/// A negative word comes back as a large uint: -1 becomes 4294967295.
	/// </summary>
	internal unsafe static uint ToValue(ស* flags)
	{
		uint result = (uint)(*(int*)flags);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool TestMask(ស* flags, uint mask)
	{
		bool result = (*(int*)flags & (int)mask) != 0;
		return result;
	}

	/// <summary>
	/// Bits of value outside mask are ORed in as well, so callers pass a value that lies inside the
	/// mask: mask 3 with value 4 on a word of 0 gives 4.
	/// </summary>
	internal unsafe static void ReplaceBits(ស* flags, uint mask, uint value)
	{
		*(int*)flags = *(int*)flags & ~(int)mask | (int)value;
	}

	/// <summary>
	/// The ហ.ᜁ helpers act on the first int of the target in the same way as the ស helpers.
	/// </summary>
	internal unsafe static void SetFlag1(ហ.ᜁ* flags)
	{
		((int*)flags)[0] |= 1;
	}

	/// <summary>
	/// -2 is ~1 in two's complement, so only bit 1 is cleared.
	/// </summary>
	internal unsafe static void ClearFlag1(ហ.ᜁ* flags)
	{
		((int*)flags)[0] &= -2;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag1(ហ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 1) != 0;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag2(ហ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 2) != 0;
		return result;
	}

	internal unsafe static void SetFlag4(ហ.ᜁ* flags)
	{
		((int*)flags)[0] |= 4;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag4(ហ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 4) != 0;
		return result;
	}

	internal unsafe static void SetFlag8(ហ.ᜁ* flags)
	{
		((int*)flags)[0] |= 8;
	}

	/// <summary>
	/// -9 is ~8, clearing only bit 8.
	/// </summary>
	internal unsafe static void ClearFlag8(ហ.ᜁ* flags)
	{
		((int*)flags)[0] &= -9;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag8(ហ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 8) != 0;
		return result;
	}

	internal unsafe static void SetFlag16(ហ.ᜁ* flags)
	{
		((int*)flags)[0] |= 16;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag256(ហ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 256) != 0;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag512(ហ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 512) != 0;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf1536(ហ.ᜁ* flags)
	{
		return Module1.TestMask(flags, 1536U);
	}

	internal unsafe static ហ.ᜁ* Assign(ហ.ᜁ* flags, ហ.ᜁ* other)
	{
		((int*)flags)[0] = ((int*)other)[0];
		return flags;
	}

	internal unsafe static uint Or(ហ.ᜁ* flags, uint* value)
	{
		uint result = (uint)(((int*)flags)[0] | ((int*)value)[0]);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreNotEqual(ហ.ᜁ* flags, ហ.ᜁ* other)
	{
		bool result = ((int*)flags)[0] != ((int*)other)[0];
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreNotEqual(ហ.ᜁ* flags, uint* value)
	{
		bool result = ((int*)flags)[0] != *(int*)value;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool TestMask(ហ.ᜁ* flags, uint mask)
	{
		bool result = (((int*)flags)[0] & (int)mask) != 0;
		return result;
	}

	/// <summary>
	/// Increments in place and returns the new value, as a prefix increment does: a counter of 3
	/// becomes 4 and 4 is returned.
	/// </summary>
	internal unsafe static ហ.ᜀ PreIncrement(ហ.ᜀ* counter)
	{
		((int*)counter)[0]++;
		ហ.ᜀ result = (ហ.ᜀ)((int*)counter)[0];
		return result;
	}

	/// <summary>
	/// A ឡ.ᜀ word sits at offset 1724 of the ឡ state; SetActive, PollStatus and HasStateFlag8 read
	/// its bits through these helpers.
	/// </summary>
	internal unsafe static void ClearFlag1(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -2;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag1(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 1) != 0;
		return result;
	}

	internal unsafe static void SetFlag2(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 2;
	}

	internal unsafe static void ClearFlag2(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -3;
	}

	internal unsafe static void SetFlag4(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 4;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag4(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 4) != 0;
		return result;
	}

	internal unsafe static void SetFlag8(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 8;
	}

	internal unsafe static void ClearFlag8(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -9;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag8(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 8) != 0;
		return result;
	}

	internal unsafe static void SetFlag16(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 16;
	}

	internal unsafe static void ClearFlag16(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -17;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag16(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 16) != 0;
		return result;
	}

	internal unsafe static void SetFlag32(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 32;
	}

	internal unsafe static void ClearFlag32(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -33;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag32(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 32) != 0;
		return result;
	}

	internal unsafe static void SetFlag64(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 64;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag64(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 64) != 0;
		return result;
	}

	internal unsafe static void SetFlag128(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 128;
	}

	internal unsafe static void ClearFlag128(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -129;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag128(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 128) != 0;
		return result;
	}

	internal unsafe static void SetFlag256(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 256;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag256(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 256) != 0;
		return result;
	}

	internal unsafe static void ClearFlag512(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -513;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag512(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 512) != 0;
		return result;
	}

	internal unsafe static void ClearFlag1024(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -1025;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag1024(ឡ.ᜀ* flags)
	{
		bool result = (((int*)flags)[0] & 1024) != 0;
		return result;
	}

	/// <summary>
	/// Sets bit 4096 when enabled, otherwise clears it with -4097, which is ~4096.
	/// </summary>
	internal unsafe static void SetFlag4096(ឡ.ᜀ* flags, [MarshalAs(UnmanagedType.U1)] bool enabled)
	{
		if (enabled)
		{
			((int*)flags)[0] |= 4096;
			return;
		}
		((int*)flags)[0] &= -4097;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag2(ឡ.ᜀ* flags)
	{
		return Module1.TestMask(flags, 2U);
	}

	/// <summary>
	/// -1537 is ~1536, clearing bits 512 and 1024 together.
	/// </summary>
	internal unsafe static void ClearMask1536(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -1537;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf1536(ឡ.ᜀ* flags)
	{
		return Module1.TestMask(flags, 1536U);
	}

	/// <summary>
	/// -1541 is ~1540, clearing bits 4, 512 and 1024; SetActive uses this when it deactivates, so
	/// bit 4 drops together with the other two.
	/// </summary>
	internal unsafe static void ClearMask1540(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] &= -1541;
	}

	/// <summary>
	/// Sets bits 8 and 32 in a single write.
	/// </summary>
	internal unsafe static void SetMask40(ឡ.ᜀ* flags)
	{
		((int*)flags)[0] |= 40;
	}

	internal unsafe static void ClearMask3(ឡ.ᜀ* flags)
	{
		Module1.ClearMask(flags, 3U);
	}

	internal unsafe static ឡ.ᜀ* Assign(ឡ.ᜀ* flags, uint value)
	{
		((int*)flags)[0] = (int)value;
		return flags;
	}

	internal unsafe static uint And(ឡ.ᜀ* flags, uint* value)
	{
		uint result = (uint)(((int*)flags)[0] & ((int*)value)[0]);
		return result;
	}

	internal unsafe static uint Xor(ឡ.ᜀ* flags, ឡ.ᜀ* other)
	{
		uint result = (uint)(((int*)flags)[0] ^ ((int*)other)[0]);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreNotEqual(ឡ.ᜀ* flags, uint* value)
	{
		bool result = ((int*)flags)[0] != *(int*)value;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool TestMask(ឡ.ᜀ* flags, uint mask)
	{
		bool result = (((int*)flags)[0] & (int)mask) != 0;
		return result;
	}

	internal unsafe static void SetMask(ឡ.ᜀ* flags, uint mask)
	{
		((int*)flags)[0] |= (int)mask;
	}

	internal unsafe static void ClearMask(ឡ.ᜀ* flags, uint mask)
	{
		((int*)flags)[0] &= ~(int)mask;
	}

	internal unsafe static void SetFlag1(ឡ.ᜁ* flags)
	{
		((int*)flags)[0] |= 1;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag1(ឡ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 1) != 0;
		return result;
	}

	/// <summary>
	/// Overwrites the whole word with 4, unlike SetFlag4, which keeps the other bits.
	/// </summary>
	internal unsafe static void AssignFlag4(ឡ.ᜁ* flags)
	{
		((int*)flags)[0] = 4;
	}

	internal unsafe static void SetFlag4(ឡ.ᜁ* flags)
	{
		((int*)flags)[0] |= 4;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag4(ឡ.ᜁ* flags)
	{
		bool result = (((int*)flags)[0] & 4) != 0;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyOf3(ឡ.ᜁ* flags)
	{
		return Module1.TestMask(flags, 3U);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreEqual(ឡ.ᜁ* flags, uint* value)
	{
		bool result = ((int*)flags)[0] == *(int*)value;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreNotEqual(ឡ.ᜁ* flags, uint* value)
	{
		bool result = ((int*)flags)[0] != *(int*)value;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool TestMask(ឡ.ᜁ* flags, uint mask)
	{
		bool result = (((int*)flags)[0] & (int)mask) != 0;
		return result;
	}

	/// <summary>
	/// Reads the int at 3516 + (index + 18) * 4: index 1 reads offset 3592 and index 6 reads offset
	/// 3612. The index is not range-checked.
	/// </summary>
	internal unsafe static uint ReadValue(ឡ* state, uint index)
	{
		uint result = (uint)(*(int*)((byte*)state + 3516 + (int)((index + 18U) * 4U)));
		return result;
	}

	internal unsafe static void ResetStates(ឡ* state)
	{
		Module1.ᜇ(state);
		Module1.ᜈ(state);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateFlag8(ឡ* state)
	{
		bool result = Module1.HasFlag8((ឡ.ᜀ*)((byte*)state + 1724));
		return result;
	}

	/// <summary>
	/// Zeroes three ints of the state block.
	/// </summary>
	internal unsafe static void ClearPrimaryFields(ឡ* state)
	{
		*(int*)((byte*)state + 2884) = 0;
		*(int*)((byte*)state + 2888) = 0;
		*(int*)((byte*)state + 2844) = 0;
	}

	/// <summary>
	/// Offset 3738 is zeroed while 3736 is set to -1; UpdateEntryLimits stores the address of 3738
	/// into entries of type 4.
	/// </summary>
	internal unsafe static void ClearSecondaryFields(ឡ* state)
	{
		*(int*)((byte*)state + 2852) = 0;
		*(int*)((byte*)state + 2908) = 0;
		*(int*)((byte*)state + 2912) = 0;
		*(short*)((byte*)state + 3738) = 0;
		*(short*)((byte*)state + 3736) = -1;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool MatchesFirstRange(ឡ* state, ᜟ* item)
	{
		// Passes item and the ᜄ at offset 3684 to ᜀ; MatchesSecondRange does the same with the ᜄ
		// at 3700.
		bool result = Module1.ᜀ(item, (ᜄ*)((byte*)state + 3684));
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool MatchesSecondRange(ឡ* state, ᜟ* item)
	{
		bool result = Module1.ᜀ(item, (ᜄ*)((byte*)state + 3700));
		return result;
	}

	internal unsafe static ឡ.ᜃ PreIncrement(ឡ.ᜃ* counter)
	{
		((int*)counter)[0]++;
		ឡ.ᜃ result = (ឡ.ᜃ)((int*)counter)[0];
		return result;
	}

	internal unsafe static void ApplyValues(ឡ* state, ᜃ* target, ᜄ* source)
	{
		// Value 1 is read before branching but is used only by the last path.
		uint defaultValue = Module1.ReadValue(state, 1U);
		// Three paths: with bit 8192 at offset 1720, bit 128 at 1724 selects the nine-argument
		// call with values 4, 5 and 6, and otherwise value 5 alone is used. Without bit 8192, ᜉ on
		// the same word together with bit 128 selects the seven-argument call with values 1 and 2.
		if (Module1.HasFlag8192((ស*)((byte*)state + 1720)))
		{
			if (Module1.HasFlag128((ឡ.ᜀ*)((byte*)state + 1724)))
			{
				Module1.ᜀ((d*)state, target, source, Module1.ReadValue(state, 4U), Module1.ReadValue(state, 5U), Module1.ReadValue(state, 6U), false, 256U, 50U);
				return;
			}
			Module1.ᜀ(target, source, Module1.ReadValue(state, 5U));
			return;
		}
		else
		{
			if (Module1.ᜉ((ស*)((byte*)state + 1720)) && Module1.HasFlag128((ឡ.ᜀ*)((byte*)state + 1724)))
			{
				Module1.ᜀ((d*)state, target, source, Module1.ReadValue(state, 1U), Module1.ReadValue(state, 2U), true, 256U);
				return;
			}
			Module1.ᜀ(target, source, defaultValue);
			return;
		}
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool UpdateEntryLimits(ឡ* state)
	{
		bool result = false;
		// The loop covers (3516 - 2316) / 120 = 10 entries; the int at offset 0 of each entry
		// picks its case.
		for (byte* entry = (byte*)state + 2316; entry != (byte*)state + 3516; entry += 120)
		{
			uint oldUpper = (uint)(*(int*)(entry + 76));
			uint oldSecondUpper = (uint)(*(int*)(entry + 100));
			uint newUpper;
			uint newSecondUpper;
			switch (*(int*)entry)
			{
			case 0:
			case 1:
				*(int*)(entry + 72) = 1;
				*(int*)(entry + 96) = 1;
				// The values at 76 and 100 come from ᜁ and ᜃ on the word at entry + 4: 4095 when
				// true, otherwise 99.
				newUpper = (Module1.ᜁ((ហ.ᜁ*)(entry + 4)) ? 4095U : 99U);
				newSecondUpper = (Module1.ᜃ((ហ.ᜁ*)(entry + 4)) ? 4095U : 99U);
				break;
			case 2:
			case 3:
				*(int*)(entry + 72) = 1;
				newUpper = (Module1.ᜁ((ហ.ᜁ*)(entry + 4)) ? 4095U : 999U);
				newSecondUpper = oldSecondUpper;
				break;
			case 4:
				*(int*)(entry + 52) = (int)((byte*)state + 3738);
				*(int*)(entry + 56) = 0;
				*(int*)(entry + 112) = 0;
				*(int*)(entry + 116) = 0;
				newUpper = oldUpper;
				newSecondUpper = oldSecondUpper;
				break;
			case 5:
				*(int*)(entry + 72) = 100;
				newUpper = (Module1.ᜁ((ហ.ᜁ*)(entry + 4)) ? 4095U : 999U);
				newSecondUpper = oldSecondUpper;
				break;
			case 9:
				*(int*)(entry + 72) = 100;
				// Type 9 always gets 99999 at offset 76, whatever the flags at entry + 4 hold.
				newUpper = 99999U;
				newSecondUpper = oldSecondUpper;
				break;
			// Other types keep both values, so they never cause a true result.
			default:
				newUpper = oldUpper;
				newSecondUpper = oldSecondUpper;
				break;
			}
			// Only changes at offsets 76 or 100 set the result; the writes to 72, 96 and the type
			// 4 fields do not. Example: a type 2 entry with ᜁ false and 99 at 76 gets 999 and the
			// method returns true.
			if (newUpper != oldUpper || newSecondUpper != oldSecondUpper)
			{
				*(int*)(entry + 76) = (int)newUpper;
				*(int*)(entry + 100) = (int)newSecondUpper;
				result = true;
			}
		}
		return result;
	}

	internal unsafe static void ReleaseEntryHandles(ឡ* state)
	{
		// Walks the same ten entries; a slot is released only when its int is non-zero, and it is
		// then zeroed with its neighbour, so a second call skips slots already released.
		for (byte* entry = (byte*)state + 2316; entry != (byte*)state + 3516; entry += 120)
		{
			if (*(int*)(entry + 80) != 0)
			{
				Module1.ᜁ(*(int*)(entry + 80));
				*(int*)(entry + 80) = 0;
				*(int*)(entry + 84) = 0;
			}
			if (*(int*)(entry + 104) != 0)
			{
				Module1.ᜁ(*(int*)(entry + 104));
				*(int*)(entry + 104) = 0;
				*(int*)(entry + 108) = 0;
			}
		}
	}

	internal unsafe static ᜑ.ᜁ PollStatus(ឡ* state)
	{
		// The status from kp on the object at offset 12 is returned unchanged; only the side
		// effects depend on it.
		ᜑ.ᜁ status = Module1.kp((ᜑ*)((byte*)state + 12));
		if (status == ᜑ.ᜁ.ᜁ)
		{
			// SetActive is called only when bit 4 is set, before ᜀ(state, true) runs.
			if (Module1.HasFlag4((ឡ.ᜀ*)((byte*)state + 1724)))
			{
				Module1.SetActive(state, 0);
			}
			Module1.ᜀ(state, true);
		}
		ᜑ.ᜁ result = status;
		return result;
	}

	internal unsafe static int LoadResourceString(ឡ* state, uint id, char* buffer, int bufferLength)
	{
		int length = 0;
		// Ids 6, 7 and 8 map to 1001, 1002 and 1003; any other id maps to 0 and loads nothing.
		switch (id)
		{
		case 6U:
			id = 1001U;
			break;
		case 7U:
			id = 1002U;
			break;
		case 8U:
			id = 1003U;
			break;
		default:
			id = 0U;
			break;
		}
		if (id != 0U)
		{
			// The length returned by ᜀ also indexes the terminator below.
			length = Module1.ᜀ(*(int*)((byte*)state + 1304), id, buffer, bufferLength);
		}
		((short*)buffer)[length] = 0;
		return length;
	}

	internal unsafe static int OnNotify(ឡ* state, uint message, int lParam)
	{
		int result;
		// A zero lParam is treated as a missing header and returns 0 without any further calls.
		if (lParam == 0)
		{
			result = 0;
		}
		else
		{
			ឨ* header = (ឨ*)lParam;
			// A non-zero value at offset 3652 that equals the header's first int sends the header
			// to ᜀ(state, header), whose result is returned.
			if (*(int*)((byte*)state + 3652) != 0 && *(int*)((byte*)state + 3652) == *(int*)header)
			{
				result = Module1.ᜀ(state, header);
			}
			else
			{
				uint extra;
				// The int at header + 12 is passed on only when the header's first int equals kj's
				// result for the object at offset 12; otherwise 0 is passed.
				if ((long)Module1.kj((ᜑ*)((byte*)state + 12)) == (long)(uint)(*(int*)header))
				{
					extra = (uint)(*(int*)((byte*)header + 12));
				}
				else
				{
					extra = 0U;
				}
				Module1.ᜀ(state, *(int*)header, (uint)(*(int*)((byte*)header + 8)), extra);
				result = 0;
			}
		}
		return result;
	}

	internal unsafe static void PrepareInfo(ឡ* state, ᝋ* info)
	{
		// Changes info only when ᜂ(info, 28) is false: bit 256 at info + 24 is cleared with -257,
		// which is ~256.
		if (!Module1.ᜂ((void*)info, 28U))
		{
			*(int*)((byte*)info + 24) &= -257;
			// A zero value at offset 1260 leaves info + 20 as it was.
			if (*(int*)((byte*)state + 1260) != 0)
			{
				*(int*)((byte*)info + 20) = *(int*)((byte*)state + 1260);
			}
		}
	}

	internal unsafe static void SetActive(ឡ* state, int active)
	{
		// The bit 4 value before the change is kept so that a change can be reported at the end.
		bool wasActive = Module1.HasFlag4((ឡ.ᜀ*)((byte*)state + 1724));
		// A request to activate is turned into deactivation when kk on the object at offset 12
		// returns false.
		if (active != 0 && !Module1.kk((ᜑ*)((byte*)state + 12)))
		{
			active = 0;
		}
		if (active != 0)
		{
			// When aff returns 0 for the int at offset 4, adb is called on it with 1 before bit 4
			// is set.
			if (Module1.aff(*(int*)((byte*)state + 4)) == 0)
			{
				Module1.adb(*(int*)((byte*)state + 4), 1);
			}
			Module1.SetFlag4((ឡ.ᜀ*)((byte*)state + 1724));
		}
		else
		{
			Module1.ClearMask1540((ឡ.ᜀ*)((byte*)state + 1724));
		}
		// A non-zero int at offset 3652 is passed to adb with the final active value, including
		// one forced to 0 above.
		if (*(int*)((byte*)state + 3652) != 0)
		{
			Module1.adb(*(int*)((byte*)state + 3652), active);
		}
		// This cleanup runs only on deactivation while kk is still true; ux runs only when ᜀ on
		// the ᜑ.ᜀ at offset 24 returns true.
		if (active == 0 && Module1.kk((ᜑ*)((byte*)state + 12)))
		{
			if (Module1.ᜀ((ᜑ.ᜀ*)((byte*)state + 24)))
			{
				Module1.ux((ᜑ*)((byte*)state + 12), false);
			}
			Module1.kz((d*)state, 0);
			Module1.ᜀ(state, false);
		}
		bool isActive = Module1.HasFlag4((ឡ.ᜀ*)((byte*)state + 1724));
		// ᜀ is called with 129 only when bit 4 actually changed, so repeating the same request
		// leaves it out.
		if (isActive != wasActive)
		{
			Module1.ᜀ((d*)state, 129U);
		}
		// aba runs whenever bit 1 of the word at 1724 is clear, whether or not anything changed.
		if (!Module1.HasFlag1((ឡ.ᜀ*)((byte*)state + 1724)))
		{
			Module1.aba(state);
		}
	}
}
