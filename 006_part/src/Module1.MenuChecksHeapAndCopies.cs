/*
 * Keeps groups of menu items in step with values read from a state block, and adds small flag,
 * copy and cleanup helpers. Five refresh methods (ᜀ, ᜁ, ᜂ, ᜄ and ᜅ, all taking state, menu and
 * changes) each cache a derived value at a fixed offset of ᜱ. Each one recomputes that value only
 * when three tests pass: ᜀ on the block at offset 1724, kk, and a per-method test on the ᜑ at
 * offset 12. Each walks its items only when the value changed (for ᜅ, only its bit 16) or when
 * ᜄ(changes) returns true. Item lookups share one table of 52-byte entries: its address is at
 * offset 1788, its count at 1784, and items are numbered from 1 so that 0 means none. A static
 * handle ᜩ is created lazily by kd, used by ᜁ and jv, and dropped by ᜀ(); the other helpers reset,
 * move or copy fixed-size blocks or set up a ᝩ context.
 */
using System.Runtime.InteropServices;

internal unsafe partial class Module1
{
    internal static uint mt(ᜱ.ᜁ* flags, uint* other)
    {
        // Combines both ints with bitwise OR without changing either; for example 0x5 | 0x3 gives
        // 0x7.
        uint result_1 = (uint)(*(int*)(flags) | *(int*)(other));
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜁ(ᜱ.ᜁ* flags, uint* other)
    {
        int tmp1;

        // Returns true only when the two ints differ, so it works as an inequality test.
        if (*(int*)(flags) != *(int*)(other))
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    /// <summary>
    /// Masks the flags in place; bits that are clear in mask are cleared in the flags.
    /// </summary>
    internal static void mv(ᜱ.ᜁ* flags, uint mask)
    {
        *(int*)(flags) &= (int)(mask);
    }

    /// <summary>
    /// Slots are 4 bytes wide and biased by 32, so index 0 writes the int at offset 1828 + 128 =
    /// 1956, and index 1 writes the int at 1960.
    /// </summary>
    internal static void ᜀ(ᜱ* state, uint index, uint value)
    {
        *(int*)((nint)state + 1828 + (int)((index + 32U) * 4)) = (int)(value);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ni(ᜱ* state, uint index)
    {
        // Reads one byte per index, biased by 32 from offset 2020; index 0 reads offset 2052 and
        // index 1 reads offset 2053.
        bool result_1 = *(byte*)((nint)state + 2020 + (int)(index + 32U)) != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜂ(ᜱ* state)
    {
        int tmp1;

        // True only when the byte for index 1 is zero and the int at 1696 still holds
        // int.MinValue.
        if (!ni(state, 1U) && *(int*)((nint)state + 1696) == int.MinValue)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜃ(ᜱ* state)
    {
        int tmp1;

        // Same test as the method above, but for index 0 and the int at offset 1700.
        if (!ni(state, 0U) && *(int*)((nint)state + 1700) == int.MinValue)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜄ(ᜱ* state)
    {
        // Passes the block at offset 1720 and the value 72 to ᜁ, and returns its answer unchanged.
        bool result_1 = ᜁ((ᜮ*)((nint)state + 1720), 72U);
        return result_1;
    }

    internal static ᜱ.ᜂ ᜀ(ᜱ.ᜂ* value)
    {
        *(int*)(value) = *(int*)(value) + 1;
        // Pre-increment: the int is bumped in place, and the new value (not the old one) is
        // returned.
        ᜱ.ᜂ result_1 = (ᜱ.ᜂ)(*(int*)(value));
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜀ(ᝉ* flags)
    {
        int tmp1;

        // Bits 1 and 2 of the ᝉ flags are read by ᜀ and ᜁ; ql sets bit 2, qn sets bit 4, ᜂ sets
        // bits 1 and 2 together (value 3), and qm clears them all.
        if ((*(int*)(flags) & 1) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    internal static void ql(ᝉ* flags)
    {
        *(int*)(flags) |= 2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜁ(ᝉ* flags)
    {
        int tmp1;

        if ((*(int*)(flags) & 2) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    internal static void qn(ᝉ* flags)
    {
        *(int*)(flags) |= 4;
    }

    internal static void ᜂ(ᝉ* flags)
    {
        *(int*)(flags) |= 3;
    }

    internal static ᝉ* qm(ᝉ* flags)
    {
        *(int*)(flags) = 0;
        ᝉ* result_1 = flags;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜀ(ᝉ* flags, uint* other)
    {
        int tmp1;

        if (*(int*)(flags) != *(int*)(other))
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    internal static void ᜀ(ᜱ* state, ᜃ* menu, ᜱ.ᜁ* changes)
    {
        uint previous;
        uint current;
        uint item;
        byte tmp2;

        // The last value applied to the menu is cached at offset 1752. current defaults to 1 when
        // the gate fails.
        previous = (uint)(*(int*)((nint)state + 1752));
        current = 1U;

        // All three tests must pass before the live value at offset 624 is used; otherwise the
        // default of 1 stands.
        if (ᜀ((ᜱ.ᜀ*)((nint)state + 1724)) && kk((ᜑ*)((nint)state + 12)) && je((ᜑ*)((nint)state + 12)))
        {
            current = (uint)(*(int*)((nint)state + 624));

            if ((current & 128) != 0)
            {
                // The constant 4294967279 is 0xFFFFFFEF, so this clears the bit worth 16 whenever
                // the bit worth 128 is set.
                current &= 4294967279U;
            }

            // Keeps only the low six bits. That also drops the 128 bit tested just above.
            current &= 63U;
        }

        if (previous != current || ᜄ(changes))
        {
            *(int*)((nint)state + 1752) = (int)(current);

            // Handles groups 11 through 14. Each group reads the bit worth 4 after the value has
            // been shifted once per earlier group. For example, current = 36 (binary 100100) gives
            // group 11 true, groups 12 and 13 false, and group 14 true (36, 18, 9, 4 in turn).
            for (int group = 11; group < 14 + 1; group++)
            {
                item = 0U;

                for (;;)
                {
                    // Walks the group by feeding the previous item back in; a result of 0 ends the
                    // group, and a group with no items skips straight to the shift.
                    item = ᜀ(state, item, group);

                    if (item == 0U)
                    {
                        break;
                    }

                    if ((current & 4U) != default)
                    {
                        tmp2 = 1;
                    }
                    else
                    {
                        tmp2 = 0;
                    }
                    ᜀ(state, menu, item, tmp2 != default);
                }

                // The shift must come after the group's items are handled so that the next group
                // sees the next higher bit.
                current >>= 1;
            }
        }
    }

    internal static void ᜁ(ᜱ* state, ᜃ* menu, ᜱ.ᜁ* changes)
    {
        uint previous;
        uint current;
        byte tmp1;
        byte tmp2;
        uint first;
        uint second;

        // The cache at offset 1756 is compared with the live value at offset 628, or with 1 when
        // the gate fails.
        previous = (uint)(*(int*)((nint)state + 1756));
        current = 1U;

        if (ᜀ((ᜱ.ᜀ*)((nint)state + 1724)) && kk((ᜑ*)((nint)state + 12)) && jf((ᜑ*)((nint)state + 12)))
        {
            current = (uint)(*(int*)((nint)state + 628));
        }

        if (previous != current || ᜄ(changes))
        {
            *(int*)((nint)state + 1756) = (int)(current);
            first = 0U;

            for (;;)
            {
                first = ᜀ(state, first, 15);

                if (first == 0U)
                {
                    break;
                }

                // Group 15 items get true only when the stored value is exactly 8; group 16 items,
                // below, get true only when it is exactly 4. Any other value, including the
                // default 1, gives false to both groups.
                if (*(int*)((nint)state + 1756) == 8)
                {
                    tmp1 = 1;
                }
                else
                {
                    tmp1 = 0;
                }
                ᜀ(state, menu, first, tmp1 != default);
            }
            second = 0U;

            for (;;)
            {
                second = ᜀ(state, second, 16);

                if (second == 0U)
                {
                    break;
                }

                if (*(int*)((nint)state + 1756) == 4)
                {
                    tmp2 = 1;
                }
                else
                {
                    tmp2 = 0;
                }
                ᜀ(state, menu, second, tmp2 != default);
            }
        }
    }

    internal static void ᜂ(ᜱ* state, ᜃ* menu, ᜱ.ᜁ* changes)
    {
        uint previous;
        uint current;
        ᜰ* entry;
        uint item;
        byte tmp2;

        previous = (uint)(*(int*)((nint)state + 1736));
        // The default here is 5 rather than 1, so when the gate fails, items whose kc result is 5
        // are the ones marked true.
        current = 5U;

        if (ᜀ((ᜱ.ᜀ*)((nint)state + 1724)) && kk((ᜑ*)((nint)state + 12)) && jk((ᜑ*)((nint)state + 12)))
        {
            current = (uint)(*(int*)((nint)state + 388));
        }

        if (previous != current || ᜄ(changes))
        {
            *(int*)((nint)state + 1736) = (int)(current);
            item = 0U;

            for (;;)
            {
                // This overload takes two group numbers, 21 and 24, and follows the same
                // 0-terminated walk as the single-group loops.
                item = ᜀ(state, item, 21, 24);

                if (item == 0U)
                {
                    break;
                }

                // Items are 1-based. Item 3, for example, maps to the entry at table base + 2 * 52
                // = base + 104.
                entry = (ᜰ*)(*(int*)((nint)state + 1788) + (int)((item - 1U) * 52U));

                if (kc((uint)(*(int*)(entry))) == current)
                {
                    tmp2 = 1;
                }
                else
                {
                    tmp2 = 0;
                }
                ᜀ(state, menu, item, tmp2 != default);
            }
        }
    }

    internal static void ᜄ(ᜱ* state, ᜃ* menu, ᜱ.ᜁ* changes)
    {
        int previous;
        int current;
        ᜰ* entry;
        int kind;
        ushort bits;
        byte tmp2;

        previous = *(int*)((nint)state + 1744);
        current = 0;

        if (ᜀ((ᜱ.ᜀ*)((nint)state + 1724)) && kk((ᜑ*)((nint)state + 12)) && jl((ᜑ*)((nint)state + 12)))
        {
            // The mode int at offset 396 selects the value: 2 gives 32. For 4, the two bits worth
            // 12 in the 16-bit field at offset 411 are read. The value is 33 when only the bit
            // worth 4 is set, or when kl is under 1500. Otherwise it is 35 when only the bit worth
            // 8 is set. Anything else leaves 0.
            if (*(int*)((nint)state + 396) == 2)
            {
                current = 32;
            }
            else if (*(int*)((nint)state + 396) == 4)
            {
                bits = (ushort)(*(ushort*)((nint)state + 411) & 12U);

                if (bits == 4)
                {
                    current = 33;
                }
                else
                {
                    if (kl((ᜑ*)((nint)state + 12)) < 1500)
                    {
                        current = 33;
                    }
                    else
                    {
                        if (bits == 8)
                        {
                            current = 35;
                        }
                    }
                }
            }
        }

        if (previous != current || ᜄ(changes))
        {
            *(int*)((nint)state + 1744) = current;

            // Scans the whole entry table, not a group, so the item number is the table index plus
            // 1.
            for (uint index = 0U; index < (uint)(*(int*)((nint)state + 1784)); index++)
            {
                entry = (ᜰ*)(*(int*)((nint)state + 1788) + (int)(index * 52U));
                kind = *(int*)(entry);

                if (kind >= 32)
                {
                    // Only kinds 32, 33 and 35 are touched. Other kinds of 32 or more are skipped,
                    // and kinds below 32 are never reached. When the stored value is 0, every
                    // touched entry gets false.
                    if (kind > 33 && kind != 35)
                    {
                        continue;
                    }

                    if (*(int*)(entry) == *(int*)((nint)state + 1744))
                    {
                        tmp2 = 1;
                    }
                    else
                    {
                        tmp2 = 0;
                    }
                    ᜀ(state, menu, index + 1U, tmp2 != default);
                }
            }
        }
    }

    internal static void ᜅ(ᜱ* state, ᜃ* menu, ᜱ.ᜁ* changes)
    {
        uint previous;
        uint current;
        uint item;
        byte tmp3;

        previous = (uint)(*(int*)((nint)state + 1768));
        // Without the live source, the cached value is kept but with bit 16 cleared (4294967279 is
        // 0xFFFFFFEF). Losing the gate therefore turns the group's items off.
        current = previous & 4294967279U;

        if (ᜀ((ᜱ.ᜀ*)((nint)state + 1724)) && kk((ᜑ*)((nint)state + 12)) && ᜉ((ᜑ*)((nint)state + 12)))
        {
            current = (uint)(*(int*)((nint)state + 428));
        }

        // Only bit 16 decides a refresh. For example, previous 0x15 with the gate failing gives
        // current 0x05; the XOR is 0x10, so group 31 is refreshed to false and 0x05 is stored.
        if (((current ^ previous) & 16U) != 0 || ᜄ(changes))
        {
            *(int*)((nint)state + 1768) = (int)(current);
            item = 0U;

            for (;;)
            {
                item = ᜀ(state, item, 31);

                if (item == 0U)
                {
                    break;
                }

                if ((current & 16U) != default)
                {
                    tmp3 = 1;
                }
                else
                {
                    tmp3 = 0;
                }
                ᜀ(state, menu, item, tmp3 != default);
            }
        }
    }

    internal static uint ᜀ(ᜱ* state, ᜟ* position)
    {
        uint result_1 = 0U;

        // A fast range test first: the position's first int must lie in the half-open range [int
        // at 1772, int at 1776), or no entry is searched.
        if (*(int*)(position) >= *(int*)((nint)state + 1772) && *(int*)(position) < *(int*)((nint)state + 1776))
        {
            for (uint index = 0U; index < (uint)(*(int*)((nint)state + 1784)); index++)
            {
                // Each entry holds the area tested at byte 24. The first match wins, and its index
                // plus 1 is returned, so 0 means no hit.
                if (ᜀ(position, *(int*)((nint)state + 1788) + (int)(index * 52U) + 24))
                {
                    result_1 = index + 1U;
                    break;
                }
            }
        }

        return result_1;
    }

    internal static uint ᜀ(ᜱ* state, z* range)
    {
        ᜰ* entry;
        uint result_1 = 0U;

        // The lookup runs only when ᜀ(range, 16) returns false; otherwise 0 is returned and the
        // range is left as it was.
        if (!ᜀ((void*)(range), 16U))
        {
            // The range's first int is used as a pointer to the position to look up.
            result_1 = ᜀ(state, (ᜟ*)(*(int*)(range)));

            if (result_1 != 0U)
            {
                // result_1 * 52 - 52 equals (result_1 - 1) * 52, the same 1-based to 0-based
                // mapping used elsewhere.
                entry = (ᜰ*)(*(int*)((nint)state + 1788) + (int)(result_1 * 52U) - 52);
                *(int*)((nint)range + 4) = *(int*)((nint)entry + 16);
                *(int*)((nint)range + 12) = *(int*)((nint)entry + 20);

                // The int at range offset 8 receives the entry's int at offset 8 only for kinds of
                // 100 or more; lower kinds get 0 before the flag bit below.
                if (*(int*)(entry) >= 100)
                {
                    *(int*)((nint)range + 8) = *(int*)((nint)entry + 8);
                }
                else
                {
                    *(int*)((nint)range + 8) = 0;
                }

                // Bit 32768 (0x8000) is ORed on afterward, so it survives either branch above.
                if (ᜂ((ᜰ.ᜀ*)((nint)entry + 4)))
                {
                    *(int*)((nint)range + 8) |= 32768;
                }
            }
        }

        return result_1;
    }

    internal static ᜑ.ᜁ nb(ᜱ* state)
    {
        ᜑ.ᜁ status;
        ᜑ.ᜁ result_1;

        // The status from kp is always returned unchanged; the call to oj is a side effect for
        // status 2 only.
        status = kp((ᜑ*)((nint)state + 12));

        if (status == (ᜑ.ᜁ)2 && ᜀ((ᜱ.ᜀ*)((nint)state + 1724)))
        {
            oj(state, 0);
        }

        result_1 = status;

        return result_1;
    }

    internal static void pz(ᜱ* state)
    {
        ᜂ** item;
        ᜱ* current;
        ᜂ* owner;
        ᜂ** end;

        // current starts as state rather than null. An empty list, or a pass that never calls qa,
        // therefore still reaches ᜏ at the end.
        current = state;
        owner = *(ᜂ**)((nint)state + 4);
        ᜊ((ᜱ.ᜀ*)((nint)state + 1724));
        // The list is an array of 4-byte pointers whose base is at offset 2068 and whose count is
        // at 2072; end points one slot past the last one.
        end = (ᜂ**)(*(int*)((nint)state + 2068) + *(int*)((nint)state + 2072) * 4);
        item = (ᜂ**)(*(int*)((nint)state + 2068));

        while ((nint)item != (nint)end)
        {
            // When qk returns 0, the item is passed to om, and the scan restarts from the
            // beginning with freshly read bounds, because the array at 2068 and 2072 may have
            // changed.
            if (qk(*item) == 0)
            {
                om(state, *item);
                ᜌ((ᜱ.ᜀ*)((nint)state + 1724));

                end = (ᜂ**)(*(int*)((nint)state + 2068) + *(int*)((nint)state + 2072) * 4);
                item = (ᜂ**)(*(int*)((nint)state + 2068));
                continue;
            }

            // Sends the value 1228, along with the ints at offsets 1748 and 4, to the item.
            ᜀ(*item, 1228U, (uint)(*(int*)((nint)state + 1748)), *(int*)((nint)state + 4), 0);
            // Checks the owner captured before the loop. A null result stops the walk at once, and
            // it also skips the final ᜏ.
            current = qa(owner);

            if (current == null)
            {
                break;
            }

            // When pt returns true, the scan restarts from the first slot with fresh bounds;
            // otherwise it moves on to the next 4-byte slot.
            if (pt((ᜱ.ᜀ*)((nint)state + 1724)))
            {
                ᜌ((ᜱ.ᜀ*)((nint)state + 1724));

                end = (ᜂ**)(*(int*)((nint)state + 2068) + *(int*)((nint)state + 2072) * 4);
                item = (ᜂ**)(*(int*)((nint)state + 2068));
            }
            else
            {
                item = (ᜂ**)((nint)item + 4);
            }
        }

        if (current != null)
        {
            ᜏ((ᜱ.ᜀ*)((nint)state + 1724));
        }
    }

    internal static void ᜀ(ᜱ* state, ᝋ* item)
    {
        // Both steps are skipped when ᜂ(item, 28) returns true.
        if (!ᜂ((void*)(item), 28U))
        {
            *(int*)((nint)item + 24) &= -257;

            // Clears only bit 256 (-257 is ~0x100), and copies the int at state offset 1260 into
            // the item only when it is non-zero, so a zero never overwrites an existing value.
            if (*(int*)((nint)state + 1260) != 0)
            {
                *(int*)((nint)item + 20) = *(int*)((nint)state + 1260);
            }
        }
    }

    internal static int ᜀ(a* source, ᜃ* menu, int first, int second, ᜄ* from, ᜄ* to)
    {
        // Forwards to the wider overload, with the int stored at offset 48 of the source inserted
        // as the second argument.
        int result_1 = ᜀ(source, *(int*)((nint)source + 48), menu, first, second, from, to);
        return result_1;
    }

    internal static b* ᜀ(a* source, int index)
    {
        void* handle;
        b* result_1;

        // The int at offset 48 is passed on only when ks(source) is true; otherwise a null handle
        // goes to the lookup.
        if (ks(source))
        {
            handle = (void*)(*(int*)((nint)source + 48));
        }
        else
        {
            handle = null;
        }

        result_1 = ᜀ(source, handle, index);

        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜈ(ᜰ.ᜀ* flags)
    {
        int tmp1;

        if ((*(int*)(flags) & 64) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜀ(ᜰ.ᜁ* flags, uint mask, uint expected)
    {
        int tmp1;

        // True when the masked bits equal expected exactly. For example, flags 0x0D with mask 0x0C
        // and expected 0x0C is true, but flags 0x05 is not.
        if ((*(int*)(flags) & (int)(mask)) == (int)(expected))
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool nk(ᜱ* state, ᜃ* menu, ᜄ* range)
    {
        bool result_1 = false;
        bool result_2;

        if (ks((a*)((nint)state + 1308)))
        {
            int status;

            // Passes the same range as both the from and the to argument. Success is reported only
            // for a status of 0, and a false ks gives false without any call.
            status = ᜀ((a*)((nint)state + 1308), menu, 5, 1, range, range);

            if (status == 0)
            {
                result_1 = true;
            }
        }

        result_2 = result_1;
        return result_2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool kd(uint initialSize)
    {
        // Creates the shared ᜩ at most once. After that, initialSize is ignored until ᜀ() clears
        // ᜩ, and a failed create leaves ᜩ null so that a later call tries again.
        if (ᜩ == null)
        {
            ᜩ = ᜀ(0U, initialSize, 0U);
        }

        int tmp1;

        if (ᜩ != null)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    internal static void ᜀ()
    {
        // Sets ᜩ to null after afg so that kd can create a new one, and a second call does
        // nothing.
        if (ᜩ != null)
        {
            afg(ᜩ);
            ᜩ = null;
        }
    }

    internal static void ᜁ(void* block)
    {
        // Does nothing for a null block, or when ᜩ has not been created.
        if (block != null && ᜩ != null)
        {
            afm(ᜩ, 0U, block);
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool jv(void* block)
    {
        int tmp1;

        bool result_1;
        bool result_2;

        // Without ᜩ the answer is false; otherwise it is true when ᜀ(ᜩ, 0, block) returns
        // non-zero.
        if (ᜩ != null)
        {
            if (ᜀ(ᜩ, 0U, block) != 0)
            {
                tmp1 = 1;
            }
            else
            {
                tmp1 = 0;
            }
            result_1 = tmp1 != default;
        }
        else
        {
            result_1 = false;
        }

        result_2 = result_1;
        return result_2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜂ(void* block, uint size)
    {
        bool result_1;
        bool result_2;

        result_2 = ᜁ(block, size);

        result_1 = result_2;
        return result_1;
    }

    internal static int ᜀ(void* left, void* right, int count)
    {
        // With count 0, the result is 0 and no byte is read.
        int result_1 = 0;

        if (count != 0)
        {
            for (;;)
            {
                // count is decremented before each test, so the loop stops on the last byte
                // without advancing, and that byte is compared after the loop. For count 3, "abc"
                // against "abd" stops on the third byte and returns 'c' - 'd' = -1.
                count = count - 1;

                if (count == 0 || *(byte*)(left) != *(byte*)(right))
                {
                    break;
                }
                left = (void*)((byte*)(left) + 1);
                right = (void*)((byte*)(right) + 1);
            }
            // The bytes are read as unsigned, so the result lies in -255 to 255; it is 0 only when
            // every byte compared was equal.
            result_1 = *(byte*)(left) - *(byte*)(right);
        }

        return result_1;
    }

    internal static ᜍ* ᜀ(ᜍ* value)
    {
        *(int*)(value) = 0;
        ᜍ* result_1 = value;
        return result_1;
    }

    internal static ai* ᜀ(ai* target, ai* source)
    {
        *(int*)(target) = *(int*)(source);
        ai* result_1 = target;
        return result_1;
    }

    internal static aj* ᜀ(aj* target, aj* source)
    {
        *(int*)(target) = *(int*)(source);
        aj* result_1 = target;
        return result_1;
    }

    internal static ak.ᜀ* ᜀ(ak.ᜀ* target)
    {
        *(int*)(target) = 0;
        ak.ᜀ* result_1 = target;
        return result_1;
    }

    internal static al.ᜀ* ᜀ(al.ᜀ* target)
    {
        *(int*)(target) = 0;
        al.ᜀ* result_1 = target;
        return result_1;
    }

    internal static void ᜀ(am* target)
    {
        // The ᜀ, ᜁ, rw, ᜂ and two-argument ᜀ overloads for am follow one pattern: reset 28 bytes,
        // release through the first int and then reset, reset and return, release, or move and
        // return. The same pattern is repeated for ao and for the 32-byte ᝡ.
        ᜀ((void*)(target), 0, 28U);
    }

    internal static void ᜁ(am* target)
    {
        // The first int is handed to ᜁ before the block is reset, so the value it held is passed
        // on exactly once.
        ᜁ(*(int*)(target));
        ᜀ(target);
    }

    internal static am* rw(am* target)
    {
        ᜀ(target);
        am* result_1 = target;
        return result_1;
    }

    internal static void ᜂ(am* target)
    {
        ᜁ(target);
    }

    internal static am* ᜀ(am* target, am* source)
    {
        ᜁ(target, source);
        am* result_1 = target;
        return result_1;
    }

    internal static void ᜀ(ao* target)
    {
        ᜀ((void*)(target), 0, 28U);
    }

    internal static void ᜁ(ao* target)
    {
        ᜁ(*(int*)(target));
        ᜀ(target);
    }

    internal static ao* ry(ao* target)
    {
        ᜀ(target);
        ao* result_1 = target;
        return result_1;
    }

    internal static void ᜂ(ao* target)
    {
        ᜁ(target);
    }

    internal static ao* ᜀ(ao* target, ao* source)
    {
        ᜁ(target, source);
        ao* result_1 = target;
        return result_1;
    }

    internal static void ᜀ(ᝠ* target, ᝠ* source)
    {
        if ((nint)target != (nint)source)
        {
            ᜀ((am*)(target), (am*)(source));
            // ᝠ is laid out as an am at offset 0, an ao at 28 and a single byte at 56. Both parts
            // are moved, which leaves the source's parts reset, and the byte is copied.
            ᜀ((ao*)((nint)target + 28), (ao*)((nint)source + 28));
            *(byte*)((nint)target + 56) = *(byte*)((nint)source + 56);
        }
    }

    internal static ᝠ* sa(ᝠ* target, ᝠ* source)
    {
        ᜀ(target, source);
        ᝠ* result_1 = target;
        return result_1;
    }

    internal static void ᜀ(ᝡ* target)
    {
        ᜀ((void*)(target), 0, 32U);
    }

    internal static void ᜁ(ᝡ* target)
    {
        ᜁ(*(int*)(target));
        ᜀ(target);
    }

    internal static ᝡ* sc(ᝡ* target)
    {
        ᜀ((ᜍ*)((nint)target + 4));
        ᜀ(target);
        ᝡ* result_1 = target;
        return result_1;
    }

    internal static void ᜂ(ᝡ* target)
    {
        ᜁ(target);
    }

    internal static ᝡ* ᜀ(ᝡ* target, ᝡ* source)
    {
        ᜁ(target, source);
        ᝡ* result_1 = target;
        return result_1;
    }

    internal static ᝢ.ᜀ* ᜀ(ᝢ.ᜀ* target)
    {
        *(int*)(target) = 0;
        ᝢ.ᜀ* result_1 = target;
        return result_1;
    }

    internal static ᝢ.ᜀ* ᜀ(ᝢ.ᜀ* target, ᝢ.ᜀ* source)
    {
        *(int*)(target) = *(int*)(source);
        ᝢ.ᜀ* result_1 = target;
        return result_1;
    }

    internal static void ᜀ(ᝢ* target)
    {
        // ᝢ is 275 bytes: a ᝡ at offset 0 (32 bytes), a ᝠ at 32 (57 bytes, ending at 89), and 186
        // bytes from offset 89 (89 + 186 = 275).
        ᜀ((void*)(target), 0, 275U);
    }

    internal static void sh(ᝢ* target, ᝢ* source)
    {
        if ((nint)target != (nint)source)
        {
            // Both leading parts are moved, which resets them in the source; the tail at offset 89
            // goes through ᜀ with a length of 186.
            ᜀ((ᝡ*)(target), (ᝡ*)(source));
            sa((ᝠ*)((nint)target + 32), (ᝠ*)((nint)source + 32));
            ᜀ((void*)((nint)target + 89), (void*)((nint)source + 89), 186U);
        }
    }

    internal static ak* ᜀ(ak* target)
    {
        ᜀ((ak.ᜀ*)((nint)target + 8));
        ak* result_1 = target;
        return result_1;
    }

    internal static al* ᜀ(al* target)
    {
        ᜀ((al.ᜀ*)((nint)target + 8));
        al* result_1 = target;
        return result_1;
    }

    internal static ᝨ.ᜁ* ᜀ(ᝨ.ᜁ* target, ᝨ.ᜁ* source)
    {
        *(int*)(target) = *(int*)(source);
        ᝨ.ᜁ* result_1 = target;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜀ(ai* flags)
    {
        int tmp1;

        // Tests only bit 65536 (0x10000).
        if ((*(int*)(flags) & 65536) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    internal static ai* ᜀ(ai* target, uint value)
    {
        *(int*)(target) = (int)(value);
        ai* result_1 = target;
        return result_1;
    }

    internal static void rx(am* target, am* source)
    {
        if ((nint)target != (nint)source)
        {
            // Copies all 28 bytes but then zeroes the target's first int. A later ᜁ on the target
            // therefore passes 0 to the release, and the value stays with the source.
            ᜀ((void*)(target), (void*)(source), 28U);
            *(int*)(target) = 0;
        }
    }

    internal static void rz(ao* target, ao* source)
    {
        if ((nint)target != (nint)source)
        {
            ᜀ((void*)(target), (void*)(source), 28U);
            *(int*)(target) = 0;
        }
    }

    internal static void ᜁ(ᝠ* target, ᝠ* source)
    {
        if ((nint)target != (nint)source)
        {
            // The copy form of the ᝠ move above: rx and rz copy the parts without touching the
            // source, and the byte at 56 is copied as well.
            rx((am*)(target), (am*)(source));
            rz((ao*)((nint)target + 28), (ao*)((nint)source + 28));
            *(byte*)((nint)target + 56) = *(byte*)((nint)source + 56);
        }
    }

    internal static void sd(ᝡ* target, ᝡ* source)
    {
        if ((nint)target != (nint)source)
        {
            ᜀ((void*)(target), (void*)(source), 32U);
            *(int*)(target) = 0;
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool se(ᝢ.ᜀ* flags)
    {
        int tmp1;

        if ((*(int*)(flags) & 16) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜁ(ᝢ.ᜀ* flags)
    {
        int tmp1;

        if ((*(int*)(flags) & 32) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    internal static void ᜀ(ᝩ* context)
    {
        ᜁ(context);
    }

    internal static void ᜀ(ᝩ* context, ᜟ* points, int count)
    {
        ady(*(int*)(context), points, count);
    }

    internal static void* ᜀ(ᝨ* target, uint options)
    {
        xy(target);

        // Only bit 1 of options triggers ju, which runs after xy; the target pointer is returned
        // either way.
        if ((options & 1) != 0)
        {
            ju((void*)(target));
        }
        void* result_1 = (void*)(target);
        return result_1;
    }

    /// <summary>
    /// The context is laid out as a handle int at 0, a window int at 4 (-1 when none), ai flags at
    /// 8, ints at 12, 16 and 20, and a one-time flag byte at 24 used by ᜂ.
    /// </summary>
    internal static ᝩ* ᜀ(ᝩ* context, ai* flags)
    {
        *(int*)(context) = 0;
        *(int*)((nint)context + 4) = 0;
        ᜀ((ai*)((nint)context + 8), flags);
        *(int*)((nint)context + 12) = 0;
        *(sbyte*)((nint)context + 24) = 0;
        *(int*)((nint)context + 16) = 0;
        *(int*)((nint)context + 20) = 0;
        ᝩ* result_1 = context;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜀ(ᝩ* context, ᜂ* window)
    {
        bool result_1 = false;
        bool result_2;

        *(int*)((nint)context + 12) = 0;
        *(int*)((nint)context + 16) = 0;
        *(int*)((nint)context + 20) = 0;
        *(sbyte*)((nint)context + 24) = 0;
        *(int*)((nint)context + 4) = (int)(window);

        // A window of -1 skips qi, so the handle keeps whatever value it held before this call.
        if (*(int*)((nint)context + 4) != -1)
        {
            *(int*)(context) = (int)(qi(*(int*)((nint)context + 4)));
        }

        // The ints at 16 and 20 are filled, and true is returned, only when a non-zero handle is
        // present.
        if (*(int*)(context) != 0)
        {
            *(int*)((nint)context + 16) = (int)(sv(*(int*)(context), 88));
            *(int*)((nint)context + 20) = (int)(sv(*(int*)(context), 90));
            result_1 = true;
        }

        result_2 = result_1;
        return result_2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜀ(ᝩ* context, ᜃ* handle)
    {
        bool result_1 = false;
        bool result_2;

        *(int*)((nint)context + 12) = 0;
        *(int*)((nint)context + 16) = 0;
        *(int*)((nint)context + 20) = 0;
        *(sbyte*)((nint)context + 24) = 0;
        *(int*)((nint)context + 4) = -1;
        *(int*)(context) = (int)(handle);

        if (*(int*)(context) != 0)
        {
            *(int*)((nint)context + 16) = (int)(sv(*(int*)(context), 88));
            *(int*)((nint)context + 20) = (int)(sv(*(int*)(context), 90));
            result_1 = true;
        }

        result_2 = result_1;
        return result_2;
    }

    internal static void ᜁ(ᝩ* context)
    {
        // Both a non-zero handle and a window other than -1 are needed before the pair is passed
        // to ᜀ. The handle field is cleared in every case.
        if (*(int*)(context) != 0 && *(int*)((nint)context + 4) != -1)
        {
            ᜀ(*(int*)((nint)context + 4), *(int*)(context));
        }
        *(int*)(context) = 0;
    }

    internal static void ᜂ(ᝩ* context)
    {
        // The calls with (0, 0, 0) run once per setup, because both setup methods reset the byte
        // at 24. The calls with (1, 1, 0) run on every call.
        if (*(byte*)((nint)context + 24) == 0)
        {
            ᜀ(*(int*)(context), 0, 0, 0);
            ᜁ(*(int*)(context), 0, 0, 0);
            *(sbyte*)((nint)context + 24) = 1;
        }
        ᜀ(*(int*)(context), 1, 1, 0);
        ᜁ(*(int*)(context), 1, 1, 0);
    }

    internal static am* ᜀ(am* target, am* source, [MarshalAs(UnmanagedType.U1)] bool move)
    {
        // The target is reset first. The copy branch then zeroes the first two ints, so the target
        // holds neither of those values from the source, while the source stays unchanged.
        ᜀ(target);

        if (move)
        {
            ᜁ(target, source);
        }
        else
        {
            ᜀ((void*)(target), (void*)(source), 28U);

            *(int*)(target) = 0;
            *(int*)((nint)target + 4) = 0;
        }

        am* result_1 = target;
        return result_1;
    }

    internal static void ᜁ(am* target, am* source)
    {
        // The self-assignment check matters: without it, the release on target would also release
        // the source's value, and the final reset would wipe the data just copied.
        if ((nint)target != (nint)source)
        {
            ᜁ(target);
            ᜀ((void*)(target), (void*)(source), 28U);
            ᜀ(source);
        }
    }

    internal static void ᜁ(ao* target, ao* source)
    {
        if ((nint)target != (nint)source)
        {
            ᜁ(target);
            ᜀ((void*)(target), (void*)(source), 28U);
            ᜀ(source);
        }
    }

    internal static void ᜁ(ᝡ* target, ᝡ* source)
    {
        if ((nint)target != (nint)source)
        {
            ᜁ(target);
            ᜀ((void*)(target), (void*)(source), 32U);
            ᜀ(source);
        }
    }

    internal static void ᜀ(ᝢ* target, ᝢ* source, ᝢ.ᜀ* mode)
    {
        if ((nint)target != (nint)source)
        {
            // The bit worth 16 in the mode chooses a move of the leading ᝡ over a copy; the bit
            // worth 32 chooses the same for the ᝠ at offset 32. For example, mode 16 moves the ᝡ
            // and copies the ᝠ.
            if (se(mode))
            {
                ᜀ((ᝡ*)(target), (ᝡ*)(source));
            }
            else
            {
                sd((ᝡ*)(target), (ᝡ*)(source));
            }

            if (ᜁ(mode))
            {
                sa((ᝠ*)((nint)target + 32), (ᝠ*)((nint)source + 32));
            }
            else
            {
                ᜁ((ᝠ*)((nint)target + 32), (ᝠ*)((nint)source + 32));
            }
            ᜀ((void*)((nint)target + 89), (void*)((nint)source + 89), 186U);
        }
    }

    internal static af ᜀ(af* value)
    {
        *(int*)(value) = *(int*)(value) + 1;
        af result_1 = (af)(*(int*)(value));
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜁ(ai* flags)
    {
        int tmp1;

        if ((*(int*)(flags) & 128) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜂ(ai* flags)
    {
        int tmp1;

        if ((*(int*)(flags) & 4096) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜃ(ai* flags)
    {
        // 16640 is 16384 + 256, so this is true when either of those two bits is set.
        bool result_1 = sq(flags, 16640U);
        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜄ(ai* flags)
    {
        bool result_1;

        // Needs bit 4096 and at least one of 16384 or 256. For example, flags 0x1100 (4352) gives
        // true, but 0x1000 alone gives false.
        if (ᜂ(flags) && ᜃ(flags))
        {
            result_1 = true;
        }
        else
        {
            result_1 = false;
        }

        return result_1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool sq(ai* flags, uint mask)
    {
        int tmp1;

        // True when any bit of mask is set, not all of them.
        if ((*(int*)(flags) & (int)(mask)) != 0)
        {
            tmp1 = 1;
        }
        else
        {
            tmp1 = 0;
        }
        bool result_1 = tmp1 != default;
        return result_1;
    }

    internal static void ᜀ(aj* target)
    {
        *(int*)(target) = 1;
    }
}
