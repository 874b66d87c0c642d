internal partial class Module1 {
    /// <summary>
    /// Runs four helpers on state and context in a fixed order. It then looks at a table of 52-byte
    /// records whose base address is the 32-bit value at offset 2280, with the record count at
    /// offset 1944. With count 3, the second-to-last record at base+52 is handed to ᜀ with target
    /// whenever the count exceeds 1. The last record at base+104 is handed over only when the count
    /// differs from the value at offset 1940.
    /// </summary>
    internal static unsafe void UpdateAndInvalidateEntries(ᝨ* state, ᜃ* context, ap* target) {
        ᜎ(state, context);
        ᜁ((ᝢ.ᜀ*)((nint)state + 2203), true);
        ᜁ(state, context);
        ᜏ(state, context);
        // A count of zero skips both calls. A count of 1 reaches only the last-record check,
        // because base+1*52-104 would point before the table.
        if (*(int*)((nint)state + 1944) != 0) {
            if ((uint)(*(int*)((nint)state + 1944)) > 1u) {
                ᜀ(target, *(int*)((nint)state + 2280) + *(int*)((nint)state + 1944) * 52 - 104);
            }
            if (*(int*)((nint)state + 1944) != *(int*)((nint)state + 1940)) {
                ᜀ(target, *(int*)((nint)state + 2280) + *(int*)((nint)state + 1944) * 52 - 52);
            }
        }
    }
    /// <summary>
    /// ᜀ(state, context) runs on both paths. When full is true, three more helpers get state and
    /// context. Otherwise only the sub-blocks at offsets 2203 and 1728 are touched, and context is
    /// not used.
    /// </summary>
    internal static unsafe void Refresh(ᝨ* state, ᜃ* context, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool full) {
        ᜀ(state, context);
        if (full) {
            ᜄ(state, context);
            ᜃ(state, context);
            ᜅ(state, context);
        } else {
            ᜄ((ᝢ.ᜀ*)((nint)state + 2203));
            ᜁ((ᝨ.ᜁ*)((nint)state + 1728));
        }
    }
    /// <summary>
    /// Each aj helper below reads or writes the first 32-bit word behind the pointer as a bit set.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(aj* flags) {
        return (*(int*)flags & 1) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(aj* flags) {
        return (*(int*)flags & 2) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(aj* flags) {
        return (*(int*)flags & 4) != 0;
    }
    /// <summary>
    /// Overwrites the whole word rather than OR-ing, so bits 1, 2 and 4 and any others are cleared
    /// and only 8 remains.
    /// </summary>
    internal static unsafe void SetOnlyFlag8(aj* flags) {
        *(int*)flags = 8;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag8(aj* flags) {
        return (*(int*)flags & 8) != 0;
    }
    /// <summary>
    /// The mask 5 is 1|4, so this is true when either bit is set.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1Or4(aj* flags) {
        return HasAnyFlag(flags, 5u);
    }
    /// <summary>
    /// Copies the whole 32-bit word and returns target, so calls can be chained.
    /// </summary>
    internal static unsafe aj* Assign(aj* target, aj* source) {
        *(int*)target = *(int*)source;
        return target;
    }
    /// <summary>
    /// Compares the full words, so a difference in any bit counts, not just in a named flag.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool Differs(aj* flags, uint* other) {
        return *(int*)flags != *(int*)other;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasAnyFlag(aj* flags, uint mask) {
        return (*(int*)flags & (int)mask) != 0;
    }
    /// <summary>
    /// Bitwise OR; bits already set in flags are never cleared.
    /// </summary>
    internal static unsafe void AddFlags(aj* flags, aj* other) {
        *(int*)flags = *(int*)flags | *(int*)other;
    }
    /// <summary>
    /// The aq and ᝮ overloads forward to the aj helpers using the flag word at offset 12 of the
    /// item. The ᝫ overloads use offset 16.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(aq* item) {
        return HasFlag2((aj*)((nint)item + 12));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(aq* item) {
        return HasFlag4((aj*)((nint)item + 12));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag8(aq* item) {
        return HasFlag8((aj*)((nint)item + 12));
    }
    internal static unsafe void SetOnlyFlag8(aq* item) {
        SetOnlyFlag8((aj*)((nint)item + 12));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ᝮ* item) {
        return HasFlag2((aj*)((nint)item + 12));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ᝮ* item) {
        return HasFlag4((aj*)((nint)item + 12));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1Or4(ᝮ* item) {
        return HasFlag1Or4((aj*)((nint)item + 12));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ᝫ* item) {
        return HasFlag2((aj*)((nint)item + 16));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᝫ* item) {
        return HasFlag1((aj*)((nint)item + 16));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1Or4(ᝫ* item) {
        return HasFlag1Or4((aj*)((nint)item + 16));
    }
    /// <summary>
    /// A buffer slot is 8 bytes: the first int holds the buffer address (zero when none) and the
    /// second holds its reference count. ᜁ(slot) is called only when the count is zero, so buffers
    /// that still have holders stay allocated.
    /// </summary>
    internal static unsafe void FreeIfUnreferenced(ᝣ* slot) {
        if (*(int*)((nint)slot + 4) == 0) {
            ᜁ(slot);
        }
    }
    /// <summary>
    /// Stops at zero instead of going negative, so an unmatched release leaves the count at 0
    /// rather than underflowing.
    /// </summary>
    internal static unsafe void DecrementRefCount(ᝣ* slot) {
        if (*(int*)((nint)slot + 4) != 0) {
            *(int*)((nint)slot + 4) = *(int*)((nint)slot + 4) - 1;
        }
    }
    /// <summary>
    /// Slots start at offset 2484 with 8 bytes each, and the size to allocate for each slot is at
    /// offset 2904 with 4 bytes each. For index 3 this is the slot at 2508 with its size read from
    /// 2916. The index is not range-checked here; the free loops below cover indexes 0 to 51.
    /// </summary>
    internal static unsafe k* AcquireBuffer(ᝨ* state, int index) {
        return AcquireReference((ᝣ*)((nint)state + 2484 + index * 8), (uint)(*(int*)((nint)state + 2904 + index * 4)));
    }
    /// <summary>
    /// Only lowers the count and frees nothing. A slot whose count reaches zero keeps its buffer
    /// until FreeUnusedBuffers or FreeAllBuffers runs.
    /// </summary>
    internal static unsafe void ReleaseBuffer(ᝨ* state, int index) {
        DecrementRefCount((ᝣ*)((nint)state + 2484 + index * 8));
    }
    /// <summary>
    /// ᝪ keeps its flag word at offset 324.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᝪ* item) {
        return HasFlag1((aj*)((nint)item + 324));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ᝪ* item) {
        return HasFlag4((aj*)((nint)item + 324));
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1Or4(ᝪ* item) {
        return HasFlag1Or4((aj*)((nint)item + 324));
    }
    /// <summary>
    /// Visits all 52 slots, the 416 bytes from offset 2484 up to 2900, and frees only those whose
    /// reference count is zero.
    /// </summary>
    internal static unsafe void FreeUnusedBuffers(ᝨ* state) {
        for (uint index = 0u; index < 52u; index++) {
            FreeIfUnreferenced((ᝣ*)((nint)state + 2484 + (int)(index * 8u)));
        }
    }
    /// <summary>
    /// Calls ᜁ on every one of the 52 slots whatever their reference counts are.
    /// </summary>
    internal static unsafe void FreeAllBuffers(ᝨ* state) {
        for (uint index = 0u; index < 52u; index++) {
            ᜁ((ᝣ*)((nint)state + 2484 + (int)(index * 8u)));
        }
    }
    /// <summary>
    /// Allocates lazily: the first acquire on an empty slot calls ᜀ(0, 0, size) and stores the
    /// result. Later acquires reuse the stored buffer and ignore size. If allocation yields zero,
    /// null is returned and the count is not raised, so a failed acquire must not be paired with a
    /// release.
    /// </summary>
    internal static unsafe k* AcquireReference(ᝣ* slot, uint size) {
        if (*(int*)slot == 0) {
            *(int*)slot = (int)ᜀ(0, 0, size);
            if (*(int*)slot == 0) {
                return null;
            }
        }
        *(int*)((nint)slot + 4) = *(int*)((nint)slot + 4) + 1;
        // The buffer address is kept as a 32-bit int, so it is widened back into a pointer here.
        return (k*)*(int*)slot;
    }
    internal static unsafe an.ᜀ* Clear(an.ᜀ* flags) {
        *(int*)flags = 0;
        return flags;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag32(ᝨ.ᜀ* flags) {
        return (*(int*)flags & 32) != 0;
    }
    internal static unsafe void SetFlag1024(ᝨ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 1024;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1024(ᝨ.ᜀ* flags) {
        return (*(int*)flags & 1024) != 0;
    }
    internal static unsafe void SetFlag2048(ᝨ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 2048;
    }
    /// <summary>
    /// -2049 is ~2048, which clears only bit 2048.
    /// </summary>
    internal static unsafe void ClearFlag2048(ᝨ.ᜀ* flags) {
        *(int*)flags = *(int*)flags & -2049;
    }
    /// <summary>
    /// -7169 is ~7168, and 7168 = 1024 + 2048 + 4096, so all three bits are cleared together.
    /// </summary>
    internal static unsafe void ClearFlags1024To4096(ᝨ.ᜀ* flags) {
        *(int*)flags = *(int*)flags & -7169;
    }
    /// <summary>
    /// Acts only when the requested value differs from the byte at offset 340. ᜃ(item) runs while
    /// the old value is still stored, and the byte is written afterwards. Repeating the current
    /// value does nothing.
    /// </summary>
    internal static unsafe void SetToggle(ᝪ* item, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool value) {
        if ((value ? 1 : 0) != *(byte*)((nint)item + 340)) {
            ᜃ(item);
            *(bool*)((nint)item + 340) = value;
        }
    }
    /// <summary>
    /// Zeroes the flag word at offset 48 and returns the same item pointer.
    /// </summary>
    internal static unsafe an* InitializeFlags(an* item) {
        Clear((an.ᜀ*)((nint)item + 48));
        return item;
    }
    /// <summary>
    /// The flag word is at offset 1724. When the check at 1720 passes and kl on the block at offset
    /// 12 returns at least 1500, bit 1024 is set. The result is true if that bit was newly set or
    /// if ᜀ(state, true, false) reports true. Otherwise bits 1024, 2048 and 4096 are cleared and
    /// the block at 1932 is reset through ᜁ, but true is returned only if bit 1024 had been set.
    /// xj(state) runs on both paths.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool UpdateThresholdState(ᝨ* state) {
        bool changed = false;
        if (ᜀ((ai*)((nint)state + 1720)) && kl((ᜑ*)((nint)state + 12)) >= 1500u) {
            if (!HasFlag1024((ᝨ.ᜀ*)((nint)state + 1724))) {
                SetFlag1024((ᝨ.ᜀ*)((nint)state + 1724));
                changed = true;
            }
            if (ᜀ(state, true, false)) {
                changed = true;
            }
        } else {
            if (HasFlag1024((ᝨ.ᜀ*)((nint)state + 1724))) {
                changed = true;
            }
            ClearFlags1024To4096((ᝨ.ᜀ*)((nint)state + 1724));
            // Clearing bits 2048 or 4096 on their own does not make this return true; only bit
            // 1024 is tracked.
            ᜁ((ᝡ*)((nint)state + 1932));
        }
        xj(state);
        return changed;
    }
    internal static unsafe void ResetFlags(aq* item) {
        ᜀ((aj*)((nint)item + 12));
    }
    /// <summary>
    /// true sets bit 1; false clears it with -2, which is ~1.
    /// </summary>
    internal static unsafe void SetFlag1(ᝢ.ᜀ* flags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool value) {
        if (value) {
            *(int*)flags = *(int*)flags | 1;
        } else {
            *(int*)flags = *(int*)flags & -2;
        }
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᝢ.ᜀ* flags) {
        return (*(int*)flags & 1) != 0;
    }
    /// <summary>
    /// Four checks must all pass. The 32-bit owner value at offset 1732 must be nonzero and equal
    /// to owner. The requested mode must differ from the current mode at 1924. The current mode
    /// must lie in 1 to 5, though the new mode itself is not range-checked. With current mode 3,
    /// asking for 3 returns false, and a current mode of 0 blocks every change.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool ChangeMode(ᝨ* state, uint mode, ᜂ* owner) {
        bool changed = false;
        if (*(int*)((nint)state + 1732) != 0 && (nint)(nuint)(uint)(*(int*)((nint)state + 1732)) == (nint)owner && *(int*)((nint)state + 1924) != (int)mode && (uint)(*(int*)((nint)state + 1924)) >= 1u && (uint)(*(int*)((nint)state + 1924)) <= 5u) {
            *(int*)((nint)state + 1924) = (int)mode;
            // After the new mode is stored, ᜁ(state, 0, false) runs only if wj finds the matching
            // condition in the flag word at 1724. The method returns true whether or not that call
            // runs.
            if (wj((ᝨ.ᜀ*)((nint)state + 1724))) {
                ᜁ(state, 0, false);
            }
            changed = true;
        }
        return changed;
    }
    /// <summary>
    /// Scans 14 three-byte entries at offset 2157; each is a kind byte followed by a signed 16-bit
    /// value. It returns the index of the closest entry whose value is within tolerance, or 14 when
    /// none is. For value 100, tolerance 5 and entries 97, 102, 110, tolerance becomes 6. Entry 0
    /// matches at distance 3, entry 1 at distance 2, and entry 2 at distance 10 ends the scan, so 1
    /// is returned.
    /// </summary>
    internal static unsafe uint FindNearestSlot(ᝨ* state, int value, int tolerance, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool includeAll) {
        uint best = 14u;
        // Adding 1 lets the strict less-than test below accept a distance equal to the given
        // tolerance.
        tolerance = tolerance + 1;
        for (uint index = 0u; index < 14u; index++) {
            // The value is read unaligned at offset +1 of the entry and sign-extended through
            // short. Entries with a value of zero or less are skipped.
            int slotValue = (short)(*(ushort*)((nint)state + 2157 + (int)(index * 3u) + 1));
            if (slotValue <= 0) {
                continue;
            }
            // Without includeAll, an entry of kind 5 ends the scan before its value is considered.
            if (*(byte*)((nint)state + 2157 + (int)(index * 3u)) == 5 && !includeAll) {
                break;
            }
            int distance;
            if (slotValue - value < 0) {
                distance = -(slotValue - value);
            } else {
                distance = slotValue - value;
            }
            // Each match narrows tolerance to its own distance, so a later entry must be strictly
            // closer to replace it. An exact match ends the scan at once.
            if (distance < tolerance) {
                best = index;
                if (distance == 0) {
                    break;
                }
                tolerance = distance;
            } else if (best != 14u && !includeAll) {
                break;
            }
        }
        return best;
    }
    internal static unsafe void SetFlag2(an.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 2;
    }
    internal static unsafe void SetFlag8(an.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 8;
    }
    /// <summary>
    /// 5 is 1|4, so both bits are set in one OR.
    /// </summary>
    internal static unsafe void SetFlags5(an.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 5;
    }
    /// <summary>
    /// Like the aq overload, except the ᝫ flag word is at offset 16.
    /// </summary>
    internal static unsafe void ResetFlags(ᝫ* item) {
        ᜀ((aj*)((nint)item + 16));
    }
    internal static unsafe void SetFlag4(ᝢ.ᜀ* flags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool value) {
        if (value) {
            *(int*)flags = *(int*)flags | 4;
        } else {
            *(int*)flags = *(int*)flags & -5;
        }
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ᝢ.ᜀ* flags) {
        return (*(int*)flags & 4) != 0;
    }
    /// <summary>
    /// Overwrites the whole word with value; no bits are kept.
    /// </summary>
    internal static unsafe ᝢ.ᜀ* Assign(ᝢ.ᜀ* flags, uint value) {
        *(int*)flags = (int)value;
        return flags;
    }
    /// <summary>
    /// Does nothing and returns 0 when the int at line+32 is zero. Otherwise the search is
    /// delegated to ᜀ with the int at line+28 and that count plus 1. On success, the first int of
    /// result is overwritten with 7, replacing anything the helper wrote there.
    /// </summary>
    internal static unsafe uint FindNearestPosition(ᝨ* state, ᝠ* line, int position, int tolerance, an* attributes, ᝤ* result) {
        uint found = 0u;
        if (*(int*)((nint)line + 32) != 0) {
            found = ᜀ(state, *(int*)((nint)line + 28), (uint)(*(int*)((nint)line + 32) + 1), position, tolerance, attributes, result);
            if (found != 0u && result != null) {
                *(int*)result = 7;
            }
        }
        return found;
    }
    /// <summary>
    /// The line holds an array address at offset 0, an entry count at 4 and an origin at 20.
    /// Entries are read from indexes 1 to count, skipping element 0, and each is made relative to
    /// the origin. The return value is the matching index plus 1, or 0 when nothing matches; an
    /// empty line returns 0 and leaves result untouched.
    /// </summary>
    internal static unsafe uint FindNearestPosition(ᝨ* state, ᝠ* line, int position, int tolerance, ᝤ* result) {
        ដ* positions = null;
        int origin = 0;
        uint found = 0u;
        uint count = (uint)(*(int*)((nint)line + 4));
        if (count != 0u) {
            positions = (ដ*)*(int*)line;
            origin = *(int*)((nint)line + 20);
            // When result is given, its field at offset 8 replaces the tolerance argument, so the
            // caller's tolerance parameter is ignored.
            if (result != null) {
                tolerance = *(int*)((nint)result + 8);
            }
            tolerance = tolerance + 1;
            // Zero after the increment means the tolerance was -1, which selects the exact-match
            // loop further down.
            if (tolerance != 0) {
                for (uint index = 1u; index <= count; index++) {
                    int entry = *(int*)((nint)positions + (int)(index * 4u)) - origin;
                    // The first entry past the position is checked once and then the scan stops,
                    // whether or not it was close enough.
                    if (position < entry) {
                        int distance = entry - position;
                        if (distance < tolerance) {
                            tolerance = distance;
                            found = index + 1u;
                        }
                        break;
                    }
                    if (position > entry) {
                        int distance = position - entry;
                        if (distance < tolerance) {
                            tolerance = distance;
                            found = index + 1u;
                            if (tolerance == 0) {
                                break;
                            }
                        }
                    } else {
                        tolerance = 0;
                        found = index + 1u;
                        break;
                    }
                }
            } else {
                // Exact mode takes the first entry equal to the position. In this mode result
                // receives a tolerance of 0.
                for (uint index = 1u; index <= count; index++) {
                    int entry = *(int*)((nint)positions + (int)(index * 4u)) - origin;
                    if (entry == position) {
                        found = index + 1u;
                        break;
                    }
                }
            }
        }
        // For relative entries 10, 20, 30, position 23 and tolerance 5, the limit becomes 6. Entry
        // 2 matches at distance 3, and entry 3 at distance 7 stops the scan, so found is 3. Result
        // then gets kind 8, distance 3, found 3, and offset 23 - 20 = 3 from the matched entry.
        if (found != 0u && result != null) {
            *(int*)result = 8;
            *(int*)((nint)result + 8) = tolerance;
            *(int*)((nint)result + 4) = (int)found;
            *(int*)((nint)result + 12) = position - (*(int*)((nint)positions + (int)(found * 4u) - 4) - origin);
        }
        return found;
    }
    [System.Runtime.CompilerServices.SpecialName]
    internal static unsafe ស* Assign(ស* target, ស* source) {
        *(int*)target = *(int*)source;
        return target;
    }
    [System.Runtime.CompilerServices.SpecialName]
    internal static unsafe ហ.ᜁ* Assign(ហ.ᜁ* target, ហ.ᜁ* source) {
        *(int*)target = *(int*)source;
        return target;
    }
    [System.Runtime.CompilerServices.SpecialName]
    internal static unsafe ឡ.ᜁ* Assign(ឡ.ᜁ* target, ឡ.ᜁ* source) {
        *(int*)target = *(int*)source;
        return target;
    }
    /// <summary>
    /// The value at 1712 is always replaced. The value at 1716 is set only while it is zero, so it
    /// keeps the first value seen since the last RestoreInitial. A value of 0 can never be kept
    /// there because 0 means nothing is saved.
    /// </summary>
    internal static unsafe void SetCurrentAndInitial(d* document, uint value) {
        *(int*)((nint)document + 1712) = (int)value;
        if (*(int*)((nint)document + 1716) == 0) {
            *(int*)((nint)document + 1716) = (int)value;
        }
    }
    internal static unsafe ស* Clear(ស* flags) {
        *(int*)flags = 0;
        return flags;
    }
    internal static unsafe ស* Assign(ស* flags, uint value) {
        *(int*)flags = (int)value;
        return flags;
    }
    internal static unsafe void SetFlag16(ហ.ᜁ* flags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool value) {
        if (value) {
            *(int*)flags = *(int*)flags | 16;
        } else {
            *(int*)flags = *(int*)flags & -17;
        }
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag16(ហ.ᜁ* flags) {
        return (*(int*)flags & 16) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag32(ហ.ᜁ* flags) {
        return (*(int*)flags & 32) != 0;
    }
    internal static unsafe void SetFlag64(ហ.ᜁ* flags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool value) {
        if (value) {
            *(int*)flags = *(int*)flags | 64;
        } else {
            *(int*)flags = *(int*)flags & -65;
        }
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag64(ហ.ᜁ* flags) {
        return (*(int*)flags & 64) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag128(ហ.ᜁ* flags) {
        return (*(int*)flags & 128) != 0;
    }
    /// <summary>
    /// 48 is 16|32; the matching clear uses -49, which is ~48.
    /// </summary>
    internal static unsafe void SetFlags48(ហ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 48;
    }
    internal static unsafe void ClearFlags48(ហ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -49;
    }
    /// <summary>
    /// 192 is 64|128; the matching clear uses -193, which is ~192.
    /// </summary>
    internal static unsafe void SetFlags192(ហ.ᜁ* flags) {
        *(int*)flags = *(int*)flags | 192;
    }
    internal static unsafe void ClearFlags192(ហ.ᜁ* flags) {
        *(int*)flags = *(int*)flags & -193;
    }
    internal static unsafe ហ.ᜁ* Clear(ហ.ᜁ* flags) {
        *(int*)flags = 0;
        return flags;
    }
    internal static unsafe ហ.ᜁ* Assign(ហ.ᜁ* flags, uint value) {
        *(int*)flags = (int)value;
        return flags;
    }
    internal static unsafe ហ.ᜁ* Assign(ហ.ᜁ* flags, uint* value) {
        *(int*)flags = *(int*)value;
        return flags;
    }
    /// <summary>
    /// Returns the bits common to both words without writing either one.
    /// </summary>
    internal static unsafe uint MaskWith(ហ.ᜁ* flags, uint* mask) {
        return (uint)(*(int*)flags & *(int*)mask);
    }
    internal static unsafe void AddFlags(ហ.ᜁ* flags, uint value) {
        *(int*)flags = *(int*)flags | (int)value;
    }
    internal static unsafe void SetFlag4096(ឡ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 4096;
    }
    /// <summary>
    /// Overwrites the word with 8 instead of clearing it to zero.
    /// </summary>
    internal static unsafe ឡ.ᜀ* InitializeFlags(ឡ.ᜀ* flags) {
        *(int*)flags = 8;
        return flags;
    }
    internal static unsafe ឡ.ᜀ* Assign(ឡ.ᜀ* flags, uint* value) {
        *(int*)flags = *(int*)value;
        return flags;
    }
    internal static unsafe ឡ.ᜁ* Clear(ឡ.ᜁ* flags) {
        *(int*)flags = 0;
        return flags;
    }
    internal static unsafe ឡ.ᜁ* Assign(ឡ.ᜁ* flags, uint* value) {
        *(int*)flags = *(int*)value;
        return flags;
    }
    /// <summary>
    /// Increments first and returns the new value, so a counter at 0 returns 1.
    /// </summary>
    internal static unsafe ឡ.ᜂ Increment(ឡ.ᜂ* counter) {
        *(int*)counter = *(int*)counter + 1;
        return (ឡ.ᜂ)(*(int*)counter);
    }
    /// <summary>
    /// ᜁ(instance) always runs. The memory is passed to ju only when bit 1 of flags is set. The
    /// same address is returned either way, so when that bit is set the returned pointer refers to
    /// released memory.
    /// </summary>
    internal static unsafe void* Destroy(ឡ* instance, uint flags) {
        ᜁ(instance);
        if ((flags & 1u) != 0u) {
            ju((void*)instance);
        }
        return (void*)instance;
    }
    /// <summary>
    /// length counts two-byte chars. For length 5, the code allocates 14 bytes, passing 8 as the
    /// second argument to ᜀ, and copies 10 bytes; the extra 4 bytes are not written here. It
    /// returns null without copying when the allocation fails.
    /// </summary>
    internal static unsafe char* DuplicateString(char* source, uint length) {
        uint byteCount = length * 2u;
        char* copy = (char*)ᜀ(byteCount + 4u, 8u);
        if (copy != null) {
            ᜀ((void*)copy, (void*)source, byteCount);
        }
        return copy;
    }
    /// <summary>
    /// Zeroes the flag word at offset 4 and returns the same range.
    /// </summary>
    internal static unsafe ហ* Initialize(ហ* range) {
        Clear((ហ.ᜁ*)((nint)range + 4));
        return range;
    }
    /// <summary>
    /// Two value/limit pairs are handled: the values at 72 and 96, limited by 76 and 100. Flags 16
    /// and 64 enable each pair, and flags 32 and 128 choose base 16 over base 10. Each step appends
    /// a highest digit, so for value 250 a decimal limit of 9 grows to 99 and then 999, while a
    /// hexadecimal limit of 15 grows to 255. The method returns true if any limit grew.
    /// </summary>
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool WidenLimits(ហ* range) {
        bool changed = false;
        if (HasFlag16((ហ.ᜁ*)((nint)range + 4))) {
            // Comparisons are unsigned, so a negative stored value counts as very large.
            while ((uint)(*(int*)((nint)range + 72)) > (uint)(*(int*)((nint)range + 76))) {
                uint limit;
                if (HasFlag32((ហ.ᜁ*)((nint)range + 4))) {
                    limit = (uint)(*(int*)((nint)range + 76) * 16 + 15);
                } else {
                    limit = (uint)(*(int*)((nint)range + 76) * 10 + 9);
                }
                *(int*)((nint)range + 76) = (int)limit;
                changed = true;
            }
        }
        if (HasFlag64((ហ.ᜁ*)((nint)range + 4))) {
            while ((uint)(*(int*)((nint)range + 96)) > (uint)(*(int*)((nint)range + 100))) {
                uint limit;
                if (HasFlag128((ហ.ᜁ*)((nint)range + 4))) {
                    limit = (uint)(*(int*)((nint)range + 100) * 16 + 15);
                } else {
                    limit = (uint)(*(int*)((nint)range + 100) * 10 + 9);
                }
                *(int*)((nint)range + 100) = (int)limit;
                changed = true;
            }
        }
        return changed;
    }
    internal static unsafe ᜊ* Assign(ᜊ* target, uint* value) {
        *(int*)target = *(int*)value;
        return target;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool ReadPoint(ᜏ* source, i* point) {
        bool succeeded = ld(source);
        *(int*)point = *(int*)((nint)source + 12);
        *(int*)((nint)point + 4) = *(int*)((nint)source + 16);
        return succeeded;
    }
    /// <summary>
    /// Reads the 32-bit value at offset 440 of the item.
    /// </summary>
    internal static unsafe uint GetStoredValue(ᜑ* item) {
        return (uint)(*(int*)((nint)item + 440));
    }
    internal static unsafe uint GetCurrent(d* document) {
        return (uint)(*(int*)((nint)document + 1712));
    }
    /// <summary>
    /// Replaces only the current value at 1712; the saved value at 1716 is left as it was.
    /// </summary>
    internal static unsafe void SetCurrent(d* document, uint value) {
        *(int*)((nint)document + 1712) = (int)value;
    }
    /// <summary>
    /// Does nothing while no value is saved. Otherwise the saved value and the int at offset 4 are
    /// passed to ᜀ, and the slot is zeroed so the next SetCurrentAndInitial records a new value.
    /// </summary>
    internal static unsafe void RestoreInitial(d* document) {
        if (*(int*)((nint)document + 1716) != 0) {
            ᜀ((uint)(*(int*)((nint)document + 1716)), *(int*)((nint)document + 4));
            *(int*)((nint)document + 1716) = 0;
        }
    }
    internal static unsafe void SetFlag1(ស* flags) {
        *(int*)flags = *(int*)flags | 1;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ស* flags) {
        return (*(int*)flags & 1) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ស* flags) {
        return (*(int*)flags & 2) != 0;
    }
    /// <summary>
    /// true sets bit 4; false clears it with -5, which is ~4, the same as ClearFlag4.
    /// </summary>
    internal static unsafe void SetFlag4(ស* flags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool value) {
        if (value) {
            *(int*)flags = *(int*)flags | 4;
        } else {
            *(int*)flags = *(int*)flags & -5;
        }
    }
    internal static unsafe void ClearFlag4(ស* flags) {
        *(int*)flags = *(int*)flags & -5;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ស* flags) {
        return (*(int*)flags & 4) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag8(ស* flags) {
        return (*(int*)flags & 8) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag16(ស* flags) {
        return (*(int*)flags & 16) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag32(ស* flags) {
        return (*(int*)flags & 32) != 0;
    }
    internal static unsafe void SetFlag64(ស* flags) {
        *(int*)flags = *(int*)flags | 64;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag64(ស* flags) {
        return (*(int*)flags & 64) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag128(ស* flags) {
        return (*(int*)flags & 128) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag256(ស* flags) {
        return (*(int*)flags & 256) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag1024(ស* flags) {
        return (*(int*)flags & 1024) != 0;
    }
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe bool HasFlag2048(ស* flags) {
        return (*(int*)flags & 2048) != 0;
    }
}
