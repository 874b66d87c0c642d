internal unsafe partial class Module1
{
    /// <summary>
    /// Adds one to the 32-bit int stored at value, in place, and returns the new value, so it works
    /// like prefix ++ (a stored 5 becomes 6 and 6 is returned). No overflow check is made, so in
    /// the default unchecked context int.MaxValue wraps to int.MinValue.
    /// </summary>
    internal static ᜈ PreIncrement(ᜈ* value) {
        *(int*)value = *(int*)value + 1;
        ᜈ result = (ᜈ)(*(int*)value);
        return result;
    }
    /// <summary>
    /// Copies only the first four bytes of other into self and returns self, so assignments can be
    /// chained.
    /// </summary>
    internal static ᜊ* Assign(ᜊ* self, ᜊ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static void Destroy(ᜋ* self) {
    }
    /// <summary>
    /// Writes a fixed layout: the device context pointer at offset 0, the text pointer at 4 and the
    /// length at 8, then zeroes the ints at 12 and 16. The offsets step by four, so this layout
    /// holds only where pointers are four bytes wide. Only the text pointer is stored, not the
    /// characters, so the caller's buffer must outlive self.
    /// </summary>
    internal static void Initialize(ᜏ* self, ᜃ* deviceContext, char* text, int length) {
        *(ᜃ**)self = deviceContext;
        *(char**)((byte*)self + 4) = text;
        *(int*)((byte*)self + 8) = length;
        *(int*)((byte*)self + 12) = 0;
        *(int*)((byte*)self + 16) = 0;
    }
    /// <summary>
    /// Forwards the block to jy; every DeleteAndClear overload and buffer-release path in this
    /// class ends here.
    /// </summary>
    internal static void Free(void* block) {
        jy(block);
    }
    /// <summary>
    /// Frees the object only when the slot is non-null and then nulls the slot. A second call on
    /// the same slot therefore frees nothing.
    /// </summary>
    internal static void DeleteAndClear(ᜐ** slot) {
        if (*slot != null) {
            Free(*slot);
            *slot = null;
        }
    }
    /// <summary>
    /// Passes size together with the constant 8 to the two-argument ᜁ overload and returns its
    /// pointer unchanged. FreeArray uses the one-argument overload instead.
    /// </summary>
    internal static void* Allocate(uint size) {
        void* block = ᜁ(size, 8u);
        return block;
    }
    internal static void FreeArray(void* block) {
        ᜁ(block);
    }
    internal static void FillRect(ᜃ* deviceContext, ᜄ* rect) {
        ᜀ(deviceContext, 0, 0, 2u, rect, null, 0u, null);
    }
    /// <summary>
    /// Destroying a ᜑ only destroys the ᜋ embedded at byte offset 424, and that Destroy has an
    /// empty body.
    /// </summary>
    internal static void Destroy(ᜑ* self) {
        Destroy((ᜋ*)((byte*)self + 424));
    }
    /// <summary>
    /// Reads the pointer at offset 0. HasCurrent tests the same field as an int, and ChangeCurrent
    /// compares against this value.
    /// </summary>
    internal static ᜂ* GetCurrent(ᜑ* self) {
        ᜂ* current = *(ᜂ**)self;
        return current;
    }
    internal static bool HasBit1(a.ᜀ* flags) {
        return (*(int*)flags & 1) != 0;
    }
    internal static void Destroy(a* self) {
        kv(self);
    }
    internal static bool HasData(a* self) {
        return *(int*)((byte*)self + 48) != 0;
    }
    /// <summary>
    /// Requires all three: the int at 48 is nonzero, bit 1 of the flag word at offset 8 is set, and
    /// the int at 56 is nonzero. Because &amp;&amp; short-circuits, the later fields are not read
    /// once an earlier test fails.
    /// </summary>
    internal static bool IsReady(a* self) {
        return HasData(self) && HasBit1((a.ᜀ*)((byte*)self + 8)) && *(int*)((byte*)self + 56) != 0;
    }
    /// <summary>
    /// Passes self, 0 and 56 to ᜀ; 56 is the byte count that every c helper here works on.
    /// </summary>
    internal static void Clear(c* self) {
        ᜀ((void*)self, 0, 56u);
    }
    internal static void Copy(c* self, c* other) {
        // Skips the call when both pointers are the same address, so self-assignment does nothing.
        if (self != other) {
            ᜀ((void*)self, (void*)other, 56u);
        }
    }
    internal static c* Construct(c* self) {
        Clear(self);
        return self;
    }
    internal static void Destroy(c* self) {
    }
    internal static c* Assign(c* self, c* other) {
        Copy(self, other);
        return self;
    }
    internal static bool AreEqual(c* self, c* other) {
        // Equality means the three-argument ᜀ returns 0 over the 56 bytes.
        return ᜀ((void*)self, (void*)other, 56) == 0;
    }
    internal static bool AreNotEqual(c* self, c* other) {
        return !AreEqual(self, other);
    }
    internal static void ResetState(d* self, ᜂ* current) {
        // The current argument is ignored; only the ᜑ embedded at offset 12 is passed to ur.
        ur((ᜑ*)((byte*)self + 12));
    }
    internal static void Redraw(d* self, ᜄ* rect, uint flags) {
        // Uses the handle stored as an int at offset 4, which the other d helpers also use.
        ᜀ(*(int*)((byte*)self + 4), rect, null, flags);
    }
    internal static void DestroyHandle(d* self) {
        if (*(int*)((byte*)self + 4) != 0) {
            qf(*(int*)((byte*)self + 4));
        }
    }
    internal static void Cleanup(d* self) {
        // Tears down in order: the handle, then the pointer at 1304, then the a at 1308, then the
        // slot at 1420, and last the buffer at 1424 through FreeBuffer. Each pointer field is
        // nulled after it is freed, so running Cleanup again does not free the same block twice.
        DestroyHandle(self);
        void** buffer = (void**)((byte*)self + 1304);
        if (*buffer != null) {
            Free(*buffer);
            *buffer = null;
        }
        kv((a*)((byte*)self + 1308));
        DeleteAndClear((ᜐ**)((byte*)self + 1420));
        FreeBuffer(self);
    }
    /// <summary>
    /// Calls ᜂ on the f at 1232 and then raises the counter at 1256, which Unlock uses to pair
    /// calls.
    /// </summary>
    internal static void Lock(d* self) {
        ᜂ((f*)((byte*)self + 1232));
        *(int*)((byte*)self + 1256) = *(int*)((byte*)self + 1256) + 1;
    }
    internal static void Unlock(d* self) {
        // Unlock acts only while the counter is positive. For example, after two Locks the counter
        // is 2, and three Unlocks call ᜃ twice while the third call does nothing.
        if (*(int*)((byte*)self + 1256) > 0) {
            *(int*)((byte*)self + 1256) = *(int*)((byte*)self + 1256) - 1;
            ᜃ((f*)((byte*)self + 1232));
        }
    }
    internal static int GetPrimaryValue(d* self, uint* value) {
        int result = 0;
        // When ᜁ returns true for the pointer and 4 bytes, *value is left untouched and 0 is
        // returned. Otherwise the field at 1704 is written out, and the result is 1 if it equals
        // the field at 1488 and 2 if not. For example, 7 and 7 give 1, and 7 and 9 give 2.
        if (!ᜁ((void*)value, 4u)) {
            *value = *(uint*)((byte*)self + 1704);
            if (*(int*)((byte*)self + 1704) == *(int*)((byte*)self + 1488)) {
                result = 1;
            } else {
                result = 2;
            }
        }
        return result;
    }
    internal static bool SetPrimaryValue(d* self, uint value, uint mode) {
        bool handled = true;
        // Mode 0 stores value at 1696 and mode 1 stores int.MinValue there. Any other mode changes
        // nothing and returns false. GetPrimaryValue reads 1704, not 1696.
        if (mode == 0u) {
            *(int*)((byte*)self + 1696) = (int)value;
        } else if (mode == 1u) {
            *(int*)((byte*)self + 1696) = int.MinValue;
        } else {
            handled = false;
        }
        return handled;
    }
    internal static int GetSecondaryValue(d* self, uint* value) {
        int result = 0;
        // Same scheme as GetPrimaryValue, using the field at 1708 compared with the one at 1492.
        if (!ᜁ((void*)value, 4u)) {
            *value = *(uint*)((byte*)self + 1708);
            if (*(int*)((byte*)self + 1708) == *(int*)((byte*)self + 1492)) {
                result = 1;
            } else {
                result = 2;
            }
        }
        return result;
    }
    internal static bool SetSecondaryValue(d* self, uint value, uint mode) {
        bool handled = true;
        // Same scheme as SetPrimaryValue, writing to 1700.
        if (mode == 0u) {
            *(int*)((byte*)self + 1700) = (int)value;
        } else if (mode == 1u) {
            *(int*)((byte*)self + 1700) = int.MinValue;
        } else {
            handled = false;
        }
        return handled;
    }
    internal static int QueryColorDepth(d* self) {
        // Obtains a device context from qi for the handle, caches sv(context, 12) at 1296, and
        // hands the handle and context back to ᜀ. It then returns the cached field, so offset 1296
        // keeps the last queried result.
        ᜃ* deviceContext = qi(*(int*)((byte*)self + 4));
        *(int*)((byte*)self + 1296) = sv(deviceContext, 12);
        ᜀ(*(int*)((byte*)self + 4), deviceContext);
        int depth = *(int*)((byte*)self + 1296);
        return depth;
    }
    internal static bool ChangeCurrent(d* self, ᜂ* current) {
        bool changed = false;
        // Calls the setter only when the pointer differs from the stored one and reports true in
        // that case. Passing the same pointer returns false and makes no call.
        if (current != GetCurrent((ᜑ*)((byte*)self + 12))) {
            changed = true;
            ᜀ((ᜑ*)((byte*)self + 12), current);
        }
        return changed;
    }
    internal static void FreeBuffer(d* self) {
        void** buffer = (void**)((byte*)self + 1424);
        // When the buffer exists, the four bytes at 1428 go to ᜀ with 0 before the buffer is
        // freed. When the pointer is null, 1428 is left as it is.
        if (*buffer != null) {
            ᜀ((void*)((byte*)self + 1428), 0, 4u);
            Free(*buffer);
            *buffer = null;
        }
    }
    internal static bool PointInRect(ᜟ* point, ᜄ* rect) {
        // Uses half-open bounds: left and top are inclusive, right and bottom exclusive. The rect
        // holds ints at 0, 4, 8 and 12, and the point holds x at 0 and y at 4. With rect
        // (0,0,10,10), the point (9,9) is inside and (10,5) is outside.
        return *(int*)point >= *(int*)rect
            && *(int*)point < *(int*)((byte*)rect + 8)
            && *(int*)((byte*)point + 4) >= *(int*)((byte*)rect + 4)
            && *(int*)((byte*)point + 4) < *(int*)((byte*)rect + 12);
    }
    internal static ᜏ* Construct(ᜏ* self, ᜃ* deviceContext, char* text, int length) {
        Initialize(self, deviceContext, text, length);
        return self;
    }
    internal static void Destroy(ᜏ* self) {
    }
    internal static bool HasBit2(ᜑ.ᜀ* flags) {
        return (*(int*)flags & 2) != 0;
    }
    internal static bool HasBit4(ᜑ.ᜀ* flags) {
        return (*(int*)flags & 4) != 0;
    }
    internal static bool HasCurrent(ᜑ* self) {
        return *(int*)self != 0;
    }
    internal static uint GetSize(ᜑ* self) {
        // Reinterprets the signed int at offset 4, so a stored -1 comes back as 4294967295.
        uint size = (uint)(*(int*)((byte*)self + 4));
        return size;
    }
    internal static void CopyName(ᜑ* self, char* target) {
        // Passes target, the address at offset 704 and 512 to ᜀ; target must be large enough for
        // whatever ᜀ writes there.
        ᜀ((void*)target, (void*)((byte*)self + 704), 512u);
    }
    internal static bool HasBit4(ᜑ* self) {
        return HasBit4((ᜑ.ᜀ*)((byte*)self + 12));
    }
    internal static bool IsAtLimit(ᜑ* self) {
        // True only at exactly 512, so any larger value also gives false.
        return *(int*)((byte*)self + 496) == 512;
    }
    internal static bool HasStyleBits(ᜮ* self) {
        // 1280 is 256 | 1024, so this is true when either bit is set.
        return HasAnyBit(self, 1280u);
    }
    internal static ᜮ* Assign(ᜮ* self, ᜮ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static bool HasAnyBit(ᜮ* self, uint mask) {
        // True when any bit overlaps; a mask of 0 always gives false.
        return (*(int*)self & (int)mask) != 0;
    }
    internal static ᜯ* Assign(ᜯ* self, ᜯ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static bool HasBit2(ᜰ.ᜀ* flags) {
        return (*(int*)flags & 2) != 0;
    }
    internal static ᜰ.ᜀ* Assign(ᜰ.ᜀ* self, ᜰ.ᜀ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static ᜰ.ᜀ* Construct(ᜰ.ᜀ* self, uint value) {
        *(int*)self = (int)value;
        return self;
    }
    /// <summary>
    /// Overwrites the whole word, unlike SetBit4, which ORs: starting from 3, SetToFour gives 4 and
    /// SetBit4 gives 7.
    /// </summary>
    internal static void SetToFour(ᜰ.ᜁ* self) {
        *(int*)self = 4;
    }
    internal static void SetBit4(ᜰ.ᜁ* self) {
        *(int*)self = *(int*)self | 4;
    }
    internal static ᜰ.ᜁ* Assign(ᜰ.ᜁ* self, ᜰ.ᜁ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static ᜰ.ᜁ* Construct(ᜰ.ᜁ* self, uint value) {
        *(int*)self = (int)value;
        return self;
    }
    internal static ᜰ.ᜁ* Construct(ᜰ.ᜁ* self, ᜰ.ᜁ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static bool AreEqual(ᜰ.ᜁ* self, uint* value) {
        return *(int*)self == *(int*)value;
    }
    internal static bool AreNotEqual(ᜰ.ᜁ* self, ᜰ.ᜁ* other) {
        return *(int*)self != *(int*)other;
    }
    internal static bool HasBit4(ᜱ.ᜀ* flags) {
        return (*(int*)flags & 4) != 0;
    }
    internal static void SetBit8(ᜱ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 8;
    }
    internal static void ClearBit8(ᜱ.ᜀ* flags) {
        *(int*)flags = *(int*)flags & -9;
    }
    internal static bool HasBit8(ᜱ.ᜀ* flags) {
        return (*(int*)flags & 8) != 0;
    }
    internal static void ClearBit256(ᜱ.ᜀ* flags) {
        *(int*)flags = *(int*)flags & -257;
    }
    internal static bool HasBit256(ᜱ.ᜀ* flags) {
        return (*(int*)flags & 256) != 0;
    }
    internal static bool HasBit128(ᜱ.ᜁ* flags) {
        return (*(int*)flags & 128) != 0;
    }
    internal static bool HasBit256(ᜱ.ᜁ* flags) {
        return (*(int*)flags & 256) != 0;
    }
    internal static bool HasBit512(ᜱ.ᜁ* flags) {
        return (*(int*)flags & 512) != 0;
    }
    internal static bool HasBit1024(ᜱ.ᜁ* flags) {
        return (*(int*)flags & 1024) != 0;
    }
    internal static bool HasBit8192(ᜱ.ᜁ* flags) {
        return (*(int*)flags & 8192) != 0;
    }
    internal static bool HasBit128Or256(ᜱ.ᜁ* flags) {
        // 384 is 128 | 256.
        return HasAnyBit(flags, 384u);
    }
    internal static void SetLowBits(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 8191;
    }
    internal static ᜱ.ᜁ* Assign(ᜱ.ᜁ* self, ᜱ.ᜁ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static ᜱ.ᜁ* Construct(ᜱ.ᜁ* self, uint* value) {
        *(int*)self = *(int*)value;
        return self;
    }
    internal static bool AreEqual(ᜱ.ᜁ* self, uint* value) {
        return *(int*)self == *(int*)value;
    }
    internal static bool HasAnyBit(ᜱ.ᜁ* flags, uint mask) {
        return (*(int*)flags & (int)mask) != 0;
    }
    internal static uint Resolve(ᜱ* self, uint value, int count) {
        // Passes count to ᜀ twice, once in each of its last two parameters.
        uint result = ᜀ(self, value, count, count);
        return result;
    }
    internal static ᜰ* Top(ᜱ* self) {
        // Entries are 52-byte ᜰ records in the array at 1788, with their count at 1796. The last
        // one sits at base + count*52 - 52, so a count of 3 gives base + 104. An empty stack gives
        // null rather than an address before the array.
        int count = *(int*)((byte*)self + 1796);
        ᜰ* top;
        if (count != 0) {
            top = (ᜰ*)(*(byte**)((byte*)self + 1788) + count * 52 - 52);
        } else {
            top = null;
        }
        return top;
    }
    internal static bool IsEmpty(ᜱ* self) {
        return (int)nb(self) == 0;
    }
    internal static void DeleteAndClear(k** slot) {
        if (*slot != null) {
            Free(*slot);
            *slot = null;
        }
    }
    internal static void DeleteAndClear(ᜤ** slot) {
        if (*slot != null) {
            Free(*slot);
            *slot = null;
        }
    }
    internal static bool MatchesMask(ᜮ* self, uint mask, uint value) {
        // Tests masked equality. In IsMode64, mask 72 (64 | 8) with value 64 is true only when 64
        // is set and 8 is clear.
        return (*(int*)self & (int)mask) == (int)value;
    }
    internal static bool HasBit1(ᜰ.ᜀ* flags) {
        return (*(int*)flags & 1) != 0;
    }
    internal static bool HasBit32(ᜰ.ᜀ* flags) {
        return (*(int*)flags & 32) != 0;
    }
    internal static void SetBit64(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 64;
    }
    internal static void ClearBit64(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags & -65;
    }
    internal static uint GetColor(ᜱ* self, uint index) {
        // Reads a uint table that starts at offset 1828 + 32*4 = 1956, so index 6 is read from
        // 1828 + 38*4 = 1980. The index is not range-checked.
        uint color = *(uint*)((byte*)self + 1828 + (index + 32u) * 4u);
        return color;
    }
    internal static void PaintArea(ᜱ* self, ᜃ* deviceContext, ᜄ* rect) {
        // Passes entries 6, 7 and 8 of the table, plus false, 256 and 50, to the nine-argument ᜀ
        // along with self viewed as d.
        ᜀ((d*)self, deviceContext, rect, GetColor(self, 6u), GetColor(self, 7u), GetColor(self, 8u), false, 256u, 50u);
    }
    internal static bool IsMode64(ᜱ* self) {
        return MatchesMask((ᜮ*)((byte*)self + 1720), 72u, 64u);
    }
    internal static void PaintClient(ᜱ* self, ᜃ* deviceContext) {
        // Uses the rect at 1264, the one UpdateClientRect fills, together with table entries 1 and
        // 2.
        ᜀ((d*)self, deviceContext, (ᜄ*)((byte*)self + 1264), GetColor(self, 1u), GetColor(self, 2u), true, 256u);
    }
    internal static uint GetMaskedBits(ᜌ* self) {
        // 16777472 is 16777216 | 256, the two values FlagForCode returns for codes 40 and 41, so
        // only those bits survive.
        uint bits = (uint)(*(int*)self & 16777472);
        return bits;
    }
    internal static ᜌ* Construct(ᜌ* self) {
        *(int*)self = 0;
        return self;
    }
    internal static void ReleaseAndClear(ᜂ** slot) {
        if (*slot != null) {
            afd(*slot);
            *slot = null;
        }
    }
    internal static void UpdateClientRect(d* self) {
        ᜀ(*(int*)((byte*)self + 4), (ᜄ*)((byte*)self + 1264));
    }
    internal static void ScreenToClient(d* self, ᜄ* rect) {
        // Passes the rect as a ᜟ pointer; this matches the rect layout used by PointInRect, which
        // is two x,y pairs of ints.
        ᜀ(null, *(int*)((byte*)self + 4), (ᜟ*)rect, 2u);
    }
    internal static uint IndexFrom21(uint code) {
        // Maps 21 to 1 and 25 to 5. Because the math is unsigned, 20 gives 0 and 19 wraps to
        // 4294967295.
        uint index = code - 21u + 1u;
        return index;
    }
    internal static uint FlagForCode(uint code) {
        uint flag;
        // Code 40 yields 16777216, code 41 yields 256, and every other code yields 0.
        if (code == 40u) {
            flag = 16777216u;
        } else if (code == 41u) {
            flag = 256u;
        } else {
            flag = 0u;
        }
        return flag;
    }
    internal static uint IndexFrom25(uint code) {
        // Maps 25 to 1, and wraps the same way as IndexFrom21 below its base.
        uint index = code - 25u + 1u;
        return index;
    }
    internal static ᜮ* Construct(ᜮ* self) {
        *(int*)self = 0;
        return self;
    }
    internal static ᜮ* Construct(ᜮ* self, uint value) {
        *(int*)self = (int)value;
        return self;
    }
    internal static ᜯ* Construct(ᜯ* self, uint value) {
        *(int*)self = (int)value;
        return self;
    }
    internal static ᜯ* Construct(ᜯ* self, uint* value) {
        *(int*)self = *(int*)value;
        return self;
    }
    internal static uint Xor(ᜯ* self, uint* value) {
        // The result is zero exactly when the two words are equal; each set bit marks a
        // difference.
        uint result = (uint)(*(int*)self ^ *(int*)value);
        return result;
    }
    internal static bool AreNotEqual(ᜯ* self, uint* value) {
        return *(int*)self != *(int*)value;
    }
    /// <summary>
    /// Same in-place increment as the ᜈ overload, for p.ᜀ.
    /// </summary>
    internal static p.ᜀ PreIncrement(p.ᜀ* value) {
        *(int*)value = *(int*)value + 1;
        p.ᜀ result = (p.ᜀ)(*(int*)value);
        return result;
    }
    internal static void SetBit1(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 1;
    }
    internal static void SetBit2(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 2;
    }
    internal static void SetBit8(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 8;
    }
    internal static bool HasBit16(ᜰ.ᜀ* flags) {
        return (*(int*)flags & 16) != 0;
    }
    internal static void SetBit32(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 32;
    }
    internal static void SetBits18(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 18;
    }
    internal static void SetBits5(ᜰ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 5;
    }
    internal static ᜰ.ᜀ* Construct(ᜰ.ᜀ* self) {
        *(int*)self = 0;
        return self;
    }
    internal static ᜰ.ᜀ* Construct(ᜰ.ᜀ* self, ᜰ.ᜀ* other) {
        *(int*)self = *(int*)other;
        return self;
    }
    internal static void SetToOne(ᜰ.ᜁ* self) {
        *(int*)self = 1;
    }
    internal static ᜰ.ᜁ* Construct(ᜰ.ᜁ* self) {
        *(int*)self = 0;
        return self;
    }
    internal static ᜰ.ᜁ* Construct(ᜰ.ᜁ* self, uint* value) {
        *(int*)self = *(int*)value;
        return self;
    }
    internal static void Clear(ᜰ* self) {
        // 52 bytes is the same stride that Top uses for the entries.
        ᜀ((void*)self, 0, 52u);
    }
    internal static ᜰ* Construct(ᜰ* self) {
        Construct((ᜰ.ᜀ*)((byte*)self + 4));
        Construct((ᜰ.ᜁ*)((byte*)self + 12));
        // Clear runs after the two sub-constructors and covers the whole 52 bytes, including the
        // flag words at 4 and 12.
        Clear(self);
        return self;
    }
    internal static void Destroy(ᜰ* self) {
    }
    internal static ᜱ.ᜀ* Construct(ᜱ.ᜀ* self) {
        *(int*)self = 256;
        return self;
    }
    internal static ᜱ.ᜀ* Construct(ᜱ.ᜀ* self, uint* value) {
        *(int*)self = *(int*)value;
        return self;
    }
    internal static void SetBit1(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 1;
    }
    internal static void ClearBit1(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -2;
    }
    internal static void SetBit2(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 2;
    }
    internal static void SetBit4(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 4;
    }
    internal static void ClearBit4(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -5;
    }
    internal static void SetBit8(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 8;
    }
    internal static void ClearBit8(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -9;
    }
    internal static void SetBit16(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 16;
    }
    internal static void ClearBit16(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -17;
    }
    internal static void SetBit32(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 32;
    }
    internal static void ClearBit32(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -33;
    }
    internal static void SetBit64(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 64;
    }
    internal static void ClearBit64(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -65;
    }
    internal static void SetBit128(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 128;
    }
    internal static void ClearBit128(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -129;
    }
    internal static void SetBit256(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 256;
    }
    internal static void ClearBit256(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -257;
    }
    internal static void SetBit512(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 512;
    }
    internal static void ClearBit512(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -513;
    }
    internal static void SetBit1024(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 1024;
    }
    internal static void ClearBit1024(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -1025;
    }
    internal static void SetBit2048(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 2048;
    }
    internal static void ClearBit2048(ᜱ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -2049;
    }
}
