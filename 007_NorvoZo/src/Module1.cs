/*
 * Routes writes, measurements and size checks for a connection structure by image format, and
 * supplies the low-level containers behind them: vectors of 8-byte shared references, tables of
 * 52-byte and 28-byte records, and a tree with a head node. The connection is read at fixed byte
 * offsets: mode at 4, resource at 0, range at 8, the active format at 240, the cache at 244,
 * region data at 272 and the last-applied format at 296. Errors go to the handle stored at offset
 * 132. Pointers are stored and read as 32-bit ints everywhere, so every layout assumes 4-byte
 * pointers. Iterators carry an owner cell plus a raw position at offset 4, and owner-checked
 * operations report an invalid parameter when a cursor is unset or the two cursors belong to
 * different owners.
 */
using System;
using System.Runtime.InteropServices;

internal unsafe partial class Module1
{
    /// <summary>
    /// Only formats 4 and 7 do anything here; every other format value is silently ignored, unlike
    /// WriteDispatch, which reports an error for unsupported formats.
    /// </summary>
    internal unsafe static void DispatchOnState(Connection* @as, ImageFormat by, RecordRef* @do)
    {
        switch (by)
        {
            case (ImageFormat)4:
                ProcessByMode(@as, @do);
                break;
            case (ImageFormat)7:
                ProcessByModeAlt(@as, @do);
                break;
            default:
                break;
        }
    }

    internal unsafe static void ProcessByMode(Connection* @as, RecordRef* by)
    {
        // The mode stored at offset 4 selects the path. Modes 0 and 1 take identical calls, and
        // any other mode writes nothing.
        switch (*(int*)((nint)@as + 4))
        {
            case 0:
                {
                    // The resource pointer is read from the first 32-bit slot, the byte range is
                    // the structure embedded at offset 8, and the int at offset 24 is passed as
                    // the final count argument.
                    WriteRegion(@as, by, (Resource*)*(int*)@as, (ByteRange*)((nint)@as + 8), *(int*)((nint)@as + 24));
                    break;
                }

            case 1:
                {
                    WriteRegion(@as, by, (Resource*)*(int*)@as, (ByteRange*)((nint)@as + 8), *(int*)((nint)@as + 24));
                    break;
                }

            default:
                {
                    break;
                }
        }
    }

    internal unsafe static void WriteRegion(Connection* @as, RecordRef* by, Resource* @do, ByteRange* @if, int @in)
    {
        {
            // After the region is applied, 4 is stored at offset 296 to mark the region format (4)
            // as the last one written. ReleasePending and WriteBuffer store 7 in the same slot.
            ApplyRegion(@as, (RegionData*)((nint)@as + 272), @do, @if, @in);
            *(int*)((nint)@as + 296) = 4;
        }
    }

    /// <summary>
    /// Converts the buffer to a temporary resource, writes it through the Resource overload, then
    /// releases the temporary. The release must follow the write, because the write still reads the
    /// resource.
    /// </summary>
    internal unsafe static void WriteRegion(Connection* @as, RecordRef* by, ResultBuffer* @do, ByteRange* @if, int @in)
    {
        {
            Resource* @is = ToResource(@as, @do);
            WriteRegion(@as, by, @is, @if, @in);
            ReleaseResource(@is);
        }
    }

    internal unsafe static void ProcessByModeAlt(Connection* @as, RecordRef* by)
    {
        // Mirrors ProcessByMode for format 7. Modes 0 and 1 both pass the stored resource, and any
        // other mode is a no-op.
        switch (*(int*)((nint)@as + 4))
        {
            case 0:
                {
                    // Because the argument is cast to Resource*, this call binds to the overload
                    // that converts to a ResultBuffer first.
                    WriteBuffer(@as, by, (Resource*)*(int*)@as);
                    break;
                }

            case 1:
                {
                    WriteBuffer(@as, by, (Resource*)*(int*)@as);
                    break;
                }

            default:
                {
                    break;
                }
        }
    }

    internal unsafe static void WriteBuffer(Connection* @as, RecordRef* by, ResultBuffer* @do)
    {
        {
            // Records format 7 at offset 296 once the buffer has been applied to the region data
            // at offset 272.
            ApplyRegion(@as, (RegionData*)((nint)@as + 272), @do);
            *(int*)((nint)@as + 296) = 7;
        }
    }

    internal unsafe static void WriteBuffer(Connection* @as, RecordRef* by, Resource* @do)
    {
        {
            // Mirror image of the ResultBuffer overload of WriteRegion: convert to a temporary
            // ResultBuffer, write it, then release it.
            ResultBuffer* @if = ToResultBuffer(@as, @do);
            WriteBuffer(@as, by, @if);
            ReleaseResultBuffer(@if);
        }
    }

    internal unsafe static void WriteDispatch(Connection* @as, ImageFormat by, ushort @do, RecordRef* @if)
    {
        // Subtracting 1 maps formats 1 to 7 onto cases 0 to 6. Formats 1, 2 and 3 write a simple
        // record, and formats 4 and 7 go through DispatchGuarded.
        switch ((int)by - 1)
        {
            case 0:
            case 1:
            case 2:
                {
                    WriteSimpleRecord(@as, by, @do, @if);
                    return;
                }

            case 3:
            case 6:
                {
                    DispatchGuarded(@as, by, @if);
                    return;
                }

            // Formats 5 and 6 fall out of the switch, as do 0 and any value above 7. All of them
            // reach the error report below with detail code 4.
            case 4:
            case 5:
                {
                    break;
                }
        }
        // Only unsupported formats get here, because every handled case returns first. The error
        // goes to the handle stored at offset 132.
        ReportError(*(int*)((nint)@as + 132), MakeErrorCode(3U, 19U, 4U));
    }

    internal unsafe static void DispatchGuarded(Connection* @as, ImageFormat by, RecordRef* @do)
    {
        // A zero flag at offset 36 triggers a status check. If that check returns nonzero, the
        // write is refused with detail code 5. When the flag is nonzero, the status check is
        // skipped entirely.
        if (*(int*)((nint)@as + 36) == 0 && ResolveStatusCode(@as) != 0)
        {
            ReportError(*(int*)((nint)@as + 132), MakeErrorCode(3U, 19U, 5U));
        }
        else
        {
            switch (by)
            {
                case (ImageFormat)4:
                    {
                        WritePendingRegion(@as, @do);
                        break;
                    }

                case (ImageFormat)7:
                    {
                        ReleasePending(@as, @do);
                        break;
                    }

                default:
                    {
                        // Only formats 4 and 7 are valid here. Anything else reports detail code
                        // 6.
                        ReportError(*(int*)((nint)@as + 132), MakeErrorCode(3U, 19U, 6U));
                        break;
                    }
            }
        }
    }

    internal unsafe static void ReleasePending(Connection* @as, RecordRef* by)
    {
        // A null pending buffer means there is nothing to release, so offset 296 is left
        // unchanged.
        var @do = TakePendingBuffer(@as);
        if (@do == null)
        {
            return;
        }
        else
        {
            // The buffer is applied before it is released, and the format marker is updated only
            // on this non-null path.
            ApplyRegion(@as, (RegionData*)((nint)@as + 272), @do);
            ReleaseResultBuffer(@do);
            *(int*)((nint)@as + 296) = 7;
        }
    }

    /// <summary>
    /// Works out an array size for the record by checking it against the size cached for the
    /// connection's default width. Example: with a cached size of 16 and a record size field
    /// (offset 10) of 0, the field becomes 16 and 16 is returned. A field of 8 reports error 20 and
    /// returns 0. A field of 32 is cached and returned. Both failure paths return 0.
    /// </summary>
    internal unsafe static uint ResolveArraySize(Connection* @as, RecordRef* by)
    {
        uint @do, @if;
        uint @in = GetDefaultWidth(@as, by);
        @if = GetCachedSize((CacheEntry*)((nint)@as + 244), @in);
        // A zero size field means the record gives no size of its own, so it inherits the cached
        // size. After that, the check below always passes.
        if (*(int*)((nint)by + 10) is 0)
        {
            *(int*)((nint)by + 10) = (int)@if;
        }
        // The record field at offset 6 is used as the cache key. When it is zero, nothing can be
        // cached, so error 21 is reported and 0 is returned.
        if (*(int*)((nint)by + 6) != 0)
        {
            // Taken together, the two conditions reduce to an unsigned "smaller than the cached
            // size" test. Equal or larger sizes are accepted.
            if (*(int*)((nint)by + 10) != (int)@if && (uint)(*(int*)((nint)by + 10)) < @if)
            {
                ReportError(*(int*)((nint)@as + 132), MakeErrorCode(3U, 19U, 20U));
                @do = 0U;
            }
            else
            {
                // Stores the accepted size under the record's key and width, so a later call with
                // the same width reads this value back.
                StoreCached((CacheEntry*)((nint)@as + 244), *(int*)((nint)by + 6), (uint)(*(int*)((nint)by + 10)), @in);
                @do = (uint)(*(int*)((nint)by + 10));
            }
        }
        else
        {
            ReportError(*(int*)((nint)@as + 132), MakeErrorCode(3U, 19U, 21U));
            @do = 0U;
        }
        return @do;
    }

    internal unsafe static int MeasureRecord(Connection* @as, RecordRef* by)
    {
        int @do;
        // A zero in either field at offset 36 or offset 40 makes the measurement 0 without
        // consulting the format.
        if (*(int*)((nint)by + 36) == 0)
        {
            @do = 0;
        }
        else if (*(int*)((nint)by + 40) == 0)
        {
            @do = 0;
        }
        else
        {
            int @if = *(int*)((nint)@as + 240);
            // The active format at offset 240 decides the method. Formats 1, 2, 3, 5 and 6 use the
            // plain measure, 4 and 7 use the region measure, and any other value measures 0.
            switch (@if - 1)
            {
                case 0:
                case 1:
                case 2:
                case 4:
                case 5:
                    {
                        @do = MeasurePlainRecord(@as, by);
                        break;
                    }

                case 3:
                case 6:
                    {
                        @do = MeasureRegionRecord(@as, by);
                        break;
                    }

                default:
                    {
                        @do = 0;
                        break;
                    }
            }
        }
        return @do;
    }

    /// <summary>
    /// Chooses an element size in three steps: the format's own size if it passes the mask,
    /// otherwise the record's field at offset 16, otherwise a default taken from the parse option.
    /// </summary>
    internal unsafe static ushort ResolveElementFlags(Connection* @as, RecordRef* by, Connection.ParseOption @do)
    {
        ushort @or;
        // A zero mask field at offset 18 is replaced by 31, which keeps the low five bits.
        if (*(ushort*)((nint)by + 18) != 0)
        {
            @or = *(ushort*)((nint)by + 18);
        }
        else
        {
            @or = 31;
        }
        ushort @if, @in;
        ushort @is = @or;
        @if = (ushort)GetElementSize(@as, (ImageFormat)(*(int*)((nint)@as + 240)));
        // Example: with mask 31 and a format size of 32, the result of 32 & 31 is 0, so the
        // record's field at offset 16 is used instead.
        if ((@if & @is) == 0)
        {
            @if = *(ushort*)((nint)by + 16);
        }
        if (@if == 0)
        {
            // Parse option 0 gives size 1 and option 1 gives size 2. Any other option leaves the
            // result at 0.
            switch (@do)
            {
                case (Connection.ParseOption)0:
                    {
                        @if = 1;
                        break;
                    }

                case (Connection.ParseOption)1:
                    {
                        @if = 2;
                        break;
                    }

                default:
                    {
                        break;
                    }
            }
        }
        @in = @if;
        return @in;
    }

    internal unsafe static uint GetElementCount(PairMember* @as)
    {
        int @do;
        // A null pointer at offset 12 yields 0 without reading offset 20. Otherwise the byte span
        // from offset 12 to offset 20 is counted in 8-byte slots.
        if (*(int*)((nint)@as + 12) == 0)
        {
            @do = 0;
        }
        else
        {
            @do = (*(int*)((nint)@as + 20) - *(int*)((nint)@as + 12)) >> 3; // 8 bytes per element
        }
        uint by = (uint)@do;
        return by;
    }

    internal unsafe static BlockIterator* GetBegin(PairMember* @as, BlockIterator* by)
    {
        // The iterator is bound to the container itself as owner, so later owner checks compare
        // against the bounds at offsets 12 and 16.
        InitIterator(by, (BlockRef*)*(int*)((nint)@as + 12), (HandleRef*)@as);
        var @do = by;
        return @do;
    }

    internal unsafe static BlockIterator* GetEnd(PairMember* @as, BlockIterator* by)
    {
        InitIterator(by, (BlockRef*)*(int*)((nint)@as + 16), (HandleRef*)@as);
        var @do = by;
        return @do;
    }

    internal unsafe static uint GetCapacityCount(PairMember* @as)
    {
        // Counts the 8-byte slots between offsets 12 and 16. Unlike GetElementCount, there is no
        // null check; a null pointer pair simply gives 0.
        uint by = (uint)((*(int*)((nint)@as + 16) - *(int*)((nint)@as + 12)) >> 3);
        return by;
    }

    internal unsafe static BlockRef* FillElements(PairMember* @as, BlockRef* by, uint @do, BlockRef* @if)
    {
        // Fills the uninitialised slots using the allocator embedded at offset 8.
        UninitializedFill(by, @do, @if, ((NativeStructU*)((nint)@as + 8)));
        // Returns the slot just past the last one filled. Example: 3 elements from address A give
        // A + 24.
        BlockRef* @in = (BlockRef*)((nint)by + (int)((@do * 8)));
        return @in;
    }

    internal unsafe static uint GetSizeInBytes(PairMember* @as)
    {
        // Returns the allocator's maximum element count, not a byte total.
        uint by = GetMaxCount((NativeStructU*)((nint)@as + 8));
        return by;
    }

    internal unsafe static BlockRef* Allocate(NativeStructU* @as, uint by)
    {
        // The null second argument is passed through to the two-argument Allocate.
        var @do = Allocate(by, (BlockRef*)null);
        return @do;
    }

    internal unsafe static BlockIterator* InitIterator(BlockIterator* @as, BlockRef* by, HandleRef* @do)
    {
        InitConstIterator((BlockConstIterator*)@as, by, @do);
        return @as;
    }

    internal unsafe static int Distance(BlockConstIterator* @as, BlockConstIterator* by)
    {
        // Both cursors must be set and share one owner before their positions can be subtracted.
        if (!CellIsSet((Cell*)@as) || !CellsEqual((Cell*)@as, (Cell*)by))
        {
            ReportInvalidParameter();
        }
        // Positions are byte addresses, so the difference is shifted right by 3. Example:
        // positions 24 bytes apart give a distance of 3, and the sign follows the argument order.
        int @do = (*(int*)((nint)@as + 4) - *(int*)((nint)by + 4)) >> 3; // 8 bytes per element
        return @do;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool NotEqual(BlockConstIterator* @as, BlockConstIterator* by)
    {
        int @if;
        // This is the negation of Equal, so it performs the same owner checks.
        if (!Equal(@as, by))
        {
            @if = 1;
        }
        else
        {
            @if = 0;
        }
        bool @do = @if != 0;
        return @do;
    }

    internal unsafe static uint GetMaxCount(NativeStructU* @as)
    {
        // 536870911 times 8 is 4294967288, the largest multiple of 8 that fits in a uint. That
        // makes this the largest count of 8-byte slots whose byte size fits 32 bits. The fallback
        // to 1 is never taken, because the constant is positive.
        uint by = 536870911U;
        uint @if;
        if (0U < by)
        {
            @if = by;
        }
        else
        {
            @if = 1U;
        }
        uint @do = @if;
        return @do;
    }

    [System.Runtime.CompilerServices.SpecialName]
    internal unsafe static BlockRef* CopyConstruct(BlockRef* @as, BlockRef* by)
    {
        // The destination is zeroed first so that CopyFrom sees no old node to release.
        InitBlock2((Block2*)@as);
        CopyFrom((Block2*)@as, (Block2*)by);
        return @as;
    }

    internal unsafe static BlockIterator* Advance(BlockIterator* @as, int by)
    {
        Advance((BlockConstIterator*)@as, by);
        var @do = @as;
        return @do;
    }

    internal unsafe static BlockConstIterator* InitConstIterator(BlockConstIterator* @as, BlockRef* by, HandleRef* @do)
    {
        {
            // The cell is cleared before validation, so a rejected cursor is left without an
            // owner.
            InitBase((BlockIteratorBase*)@as);
            // The position must lie between the owner's begin (offset 12) and end (offset 16),
            // inclusive. This lets an end cursor be built, and all comparisons are unsigned.
            if (@do == null || (uint)(*(int*)((nint)@do + 12)) > (uint)by || (uint)by > (uint)(*(int*)((nint)@do + 16)))
            {
                ReportInvalidParameter();
            }
            // Copies the owner handle into the cell, then stores the raw position at offset 4.
            AssignCell((Cell*)@as, @do);
            *(int*)((nint)@as + 4) = (int)by;
            return @as;
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool Equal(BlockConstIterator* @as, BlockConstIterator* by)
    {
        // Same owner checks as Distance. Only the raw positions at offset 4 are compared.
        if (!CellIsSet((Cell*)@as) || !CellsEqual((Cell*)@as, (Cell*)by))
        {
            ReportInvalidParameter();
        }
        int @if;
        if (*(int*)((nint)@as + 4) == *(int*)((nint)by + 4))
        {
            @if = 1;
        }
        else
        {
            @if = 0;
        }
        bool @do = @if != 0;
        return @do;
    }

    internal unsafe static BlockIteratorBase* InitBase(BlockIteratorBase* @as)
    {
        InitBase((BlockIteratorRoot*)@as);
        return @as;
    }

    internal unsafe static BlockIteratorRoot* InitBase(BlockIteratorRoot* @as)
    {
        ClearCell((Cell*)@as);
        return @as;
    }

    /// <summary>
    /// Zeroes both slots of the pair: the message pointer at 0 and the node pointer at 4.
    /// </summary>
    internal unsafe static Block2* InitBlock2(Block2* @as)
    {
        *(int*)@as = 0;
        *(int*)((nint)@as + 4) = 0;
        return @as;
    }

    internal unsafe static BlockConstIterator* Advance(BlockConstIterator* @as, int by)
    {
        // An unset cursor is reported before the bounds check reads its owner.
        if (!CellIsSet((Cell*)@as))
        {
            ReportInvalidParameter();
        }
        // The target position, current + by * 8, must stay within the owner's begin at offset 12
        // and end at offset 16. Reaching end exactly is allowed. Negative steps are allowed as
        // long as they stay at or above begin.
        if ((uint)(*(int*)((nint)@as + 4) + by * 8) > (uint)(*(int*)((nint)GetCellOwner((Cell*)@as) + 16)) || (uint)(*(int*)((nint)@as + 4) + by * 8) < (uint)(*(int*)((nint)GetCellOwner((Cell*)@as) + 12)))
        {
            ReportInvalidParameter();
        }
        *(int*)((nint)@as + 4) = *(int*)((nint)@as + 4) + by * 8; // 8 bytes per element
        var @do = @as;
        return @do;
    }

    internal unsafe static BlockRef* ConstructFrom(BlockRef* @as, CommandB* by)
    {
        // Each ConstructFrom overload zeroes the pair before attaching, so Attach never sees stale
        // pointers.
        InitBlock2((Block2*)@as);
        Attach(@as, by);
        return @as;
    }

    internal unsafe static BlockRef* ConstructFrom(BlockRef* @as, CommandA* by)
    {
        InitBlock2((Block2*)@as);
        Attach(@as, by);
        return @as;
    }

    internal unsafe static BlockRef* ConstructFrom(BlockRef* @as, EntryGroup* by)
    {
        InitBlock2((Block2*)@as);
        Attach(@as, by);
        return @as;
    }

    internal unsafe static BlockRef* CopyElements(PairMember* @as, BlockRef* by, BlockRef* @do, BlockRef* @if)
    {
        // Copies the source span into the destination's uninitialised slots using the allocator at
        // offset 8, and returns UninitializedCopy's result unchanged.
        BlockRef* @in = UninitializedCopy(by, @do, @if, ((NativeStructU*)((nint)@as + 8)));
        return @in;
    }

    internal unsafe static void CopyFrom(Block2* @as, Block2* by)
    {
        // Reads the source's message and node as raw 32-bit values and reassigns them to the
        // destination, which adjusts reference counts.
        AssignParts(@as, (Message*)*(int*)by, (Node*)*(int*)((nint)by + 4));
    }

    internal unsafe static void AssignParts(Block2* @as, Message* by, Node* @do)
    {
        {
            // The new node's count is raised before the old one is lowered. When the source and
            // destination already share a node, this order stops the count from reaching zero in
            // between.
            if (@do != null)
            {
                IncrementRef(@do);
            }
            // The old node is released only when it is non-null. A freshly zeroed pair therefore
            // releases nothing.
            if (*(int*)((nint)@as + 4) != 0)
            {
                DecrementRef((Node*)*(int*)((nint)@as + 4));
            }
            *(int*)((nint)@as + 4) = (int)@do;
            *(int*)@as = (int)by;

            return;
        }
    }

    internal unsafe static BlockRef* GetBlockTail(BlockRef** @as)
    {
        BlockRef* by;
        {
            // Reads the first pointer through GetBlockHead. The tag is a default value and does
            // not affect the result.
            PointerTag @do = default(PointerTag);
            by = GetBlockHead(@as, @do);
            return by;
        }
    }

    internal unsafe static Cursor2* WrapBlockRange(Cursor2* @as, BlockRef** by, BlockRef** @do)
    {
        // Returns the cursor unchanged. Both block arguments are ignored.
        Cursor2* @if = @as;
        return @if;
    }

    internal unsafe static void AssignRange(BlockRef* @as, BlockRef* by, BlockRef* @do)
    {
        // Assigns the same value to every 8-byte slot from the start up to the stop pointer. The
        // stop pointer must be reachable in 8-byte steps, or the loop never ends.
        while (@as != by)
        {
            AssignRef(@as, @do);
            @as = (BlockRef*)((nint)@as + 8); // 8 bytes per element
        }
    }

    internal unsafe static Sentinel GetSentinel(BlockRef** @as)
    {
        // Always returns a default Sentinel, whatever the argument.
        Sentinel by, @do = default(Sentinel);
        by = @do;
        return by;
    }

    internal unsafe static void Construct(NativeStructU* @as, BlockRef* by, BlockRef* @do)
    {
        // The allocator argument is not used. Construction goes straight to ConstructAt.
        ConstructAt(by, @do);
    }

    internal unsafe static BlockRef* AssignRef(BlockRef* @as, BlockRef* by)
    {
        CopyFrom((Block2*)@as, (Block2*)by);
        var @do = @as;
        return @do;
    }

    internal unsafe static void DestroyCounted(RefCountB* @as)
    {
        // Each DestroyCounted overload reinterprets its argument as a Node and uses the Node
        // overload.
        DestroyCounted(((Node*)@as));
    }

    internal unsafe static void DestroyCounted(RefCountA* @as)
    {
        DestroyCounted(((Node*)@as));
    }

    internal unsafe static void DestroyCounted(RefCountEntry* @as)
    {
        DestroyCounted(((Node*)@as));
    }

    internal unsafe static void ResetWith(BlockRef* @as, CommandB* by, Node* @do)
    {
        // The command pointer becomes the message slot and the node is reference-counted by
        // AssignParts. NoOp receives the same pointers afterwards.
        AssignParts((Block2*)@as, (Message*)by, @do);
        NoOp((void*)by, (void*)@do);
    }

    internal unsafe static void ResetWith(BlockRef* @as, CommandA* by, Node* @do)
    {
        AssignParts((Block2*)@as, (Message*)by, @do);
        NoOp((void*)by, (void*)@do);
    }

    internal unsafe static void ResetWith(BlockRef* @as, EntryGroup* by, Node* @do)
    {
        AssignParts((Block2*)@as, (Message*)by, @do);
        NoOp((void*)by, (void*)@do);
    }

    internal unsafe static BlockRef* GetBlockHead(BlockRef** @as, PointerTag by)
    {
        var @do = (BlockRef*)*(int*)@as;
        return @do;
    }

    /// <summary>
    /// Copy-assigns forward from source to destination and returns the destination end. The
    /// direction, mode and policy arguments are ignored. Forward order is suitable when the
    /// destination starts before an overlapping source.
    /// </summary>
    internal unsafe static BlockRef* CopyForward(BlockRef* @as, BlockRef* by, BlockRef* @do, Direction @if, Mode @in, CopyPolicy @is)
    {
        while (@as != by)
        {
            AssignRef(@do, @as);
            @do = (BlockRef*)((nint)@do + 8); // 8 bytes per element
            @as = (BlockRef*)((nint)@as + 8); // 8 bytes per element
        }
        var on = @do;
        return on;
    }

    internal unsafe static BlockRef* MoveBackward(BlockRef* @as, BlockRef* by, BlockRef* @do, Direction @if, Sentinel @in, CopyPolicy @is)
    {
        // Works from the end backward, so a destination placed after an overlapping source is
        // filled before its source slots are read. Each step swaps rather than copies, so source
        // slots end up holding the destination's earlier contents. The return value is the
        // destination start.
        while (@as != by)
        {
            by = (BlockRef*)((nint)by - 8); // 8 bytes per element
            @do = (BlockRef*)((nint)@do - 8); // 8 bytes per element
            MoveInto(@do, by);
        }
        var on = @do;
        return on;
    }

    internal unsafe static BlockRef* ClearAndReset(BlockRef* @as)
    {
        // Zeroing comes first, so the null assignment that follows has no old node to release.
        InitBlock2((Block2*)@as);
        ResetParts((Block2*)@as);
        return @as;
    }

    internal unsafe static void ResetParts(Block2* @as)
    {
        AssignParts(@as, null, null);
    }

    internal unsafe static void MoveInto(BlockRef* @as, BlockRef* by)
    {
        Swap(@as, by);
    }

    internal unsafe static void Swap(BlockRef* @as, BlockRef* by)
    {
        SwapBlocks(@as, by);
    }

    internal unsafe static void SwapBlocks(BlockRef* @as, BlockRef* by)
    {
        SwapParts((Block2*)@as, (Block2*)by);
    }

    internal unsafe static void SwapParts(Block2* @as, Block2* by)
    {
        // Swaps the node slots at offset 4 and then the message slots at offset 0. The exchange
        // moves pointers only and never changes reference counts.
        SwapPointers(((Node**)((nint)@as + 4)), ((Node**)((nint)by + 4)));
        SwapPointers(((Message**)@as), ((Message**)by));
    }

    internal unsafe static void SwapPointers(Node** @as, Node** by)
    {
        // Swapping a slot with itself is skipped, and the swap goes through a temporary.
        if (@as != by)
        {
            Node* @do = (Node*)*(int*)@as;
            *(int*)@as = *(int*)by;
            *(int*)by = (int)@do;
        }
    }

    internal unsafe static void SwapPointers(Message** @as, Message** by)
    {
        if (@as != by)
        {
            Message* @do = (Message*)*(int*)@as;
            *(int*)@as = *(int*)by;
            *(int*)by = (int)@do;
        }
    }

    internal unsafe static PointerCell* InitPointerCell(PointerCell* @as)
    {
        *(int*)@as = 0;
        return @as;
    }

    internal unsafe static PointerCell* InitPointerCell(PointerCell* @as, Record* by)
    {
        *(int*)@as = (int)by;
        return @as;
    }

    internal unsafe static void DisposePointerCell(PointerCell* @as)
    {
        // Deletes the record only when the cell is non-null. The cell is not cleared afterwards.
        if (*(int*)@as != 0)
        {
            DeleteRecord((Record*)*(int*)@as);
        }
    }

    internal static uint GetHighBits(uint @as)
    {
        // Each of these three helpers pulls one 6-bit field from the flags word: bits 12 to 17
        // here, bits 6 to 11 for the middle field and bits 0 to 5 for the low field.
        uint by = (@as >> 12) & 63U;
        return by;
    }

    internal static uint GetMiddleBits(uint @as)
    {
        uint by = (@as >> 6) & 63U;
        return by;
    }

    internal static uint GetLowBits(uint @as)
    {
        uint by = @as & 63U;
        return by;
    }

    internal unsafe static void Destroy(TreeMap* @as)
    {
        Destroy(((TreeCore*)@as));
    }

    internal unsafe static void* CreateDefaultHandle()
    {
        var @as = CreateHandle(HandleSource.Kind.Default);
        return @as;
    }

    internal unsafe static void* CreateDefaultHandleFromPw()
    {
        // Wraps the default-kind handle in a newly allocated wide-string copy, passing 0 as the
        // second argument.
        var @as = AllocWideStringCopy(CreateDefaultHandle(), 0);
        return @as;
    }

    internal static int ReadAndClearFlags()
    {
        int @as;
        // Repacks the three fields one byte apart: the low field goes to bits 0 to 7, the middle
        // to bits 8 to 15 and the high to bits 16 and above. Example: flags 12417, which is (3 <<
        // 12) | (2 << 6) | 1, gives 1 + 512 + 196608 = 197121.
        int by = (ushort)((ushort)((byte)((byte)GetLowBits(statusFlags) & 255) | (byte)((byte)GetMiddleBits(statusFlags) & 255) << 8) & 65535) | (ushort)((ushort)GetHighBits(statusFlags) & 65535) << 16;
        // The read is destructive. A second call with no new flags returns 0.
        statusFlags = 0U;
        @as = by;
        return @as;
    }

    internal unsafe static void* CreateAlternateHandle()
    {
        var @as = CreateHandle(HandleSource.Kind.Alternate);
        return @as;
    }

    internal unsafe static void* CreateAlternateHandleFromRr()
    {
        var @as = AllocWideStringCopy(CreateAlternateHandle(), 0);
        return @as;
    }

    internal static int ReturnOne()
    {
        // Deactivates before returning the fixed value 1.
        SetActive(false);
        int @as = 1;
        return @as;
    }

    internal static int ReturnFiveHundredOne()
    {
        int @as = 501;
        return @as;
    }

    internal unsafe static Iterator52* GetBegin(Table52* @as, Iterator52* by)
    {
        // The Iterator52 begin cursor is bound to the table at offset 12, and the end cursor at
        // offset 16, with the table as owner.
        InitIterator(by, (Record52*)*(int*)((nint)@as + 12), (HandleRef*)@as);
        var @do = by;
        return @do;
    }

    internal unsafe static Iterator52* GetEnd(Table52* @as, Iterator52* by)
    {
        InitIterator(by, (Record52*)*(int*)((nint)@as + 16), (HandleRef*)@as);
        var @do = by;
        return @do;
    }

    internal unsafe static Record52* Dereference(Iterator52* @as)
    {
        var by = Current(@as);
        return by;
    }

    internal unsafe static Iterator52* Increment(Iterator52* @as)
    {
        Increment((Cursor52*)@as);
        var by = @as;
        return by;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool LessThan(Cursor52* @as, Cursor52* by)
    {
        // Owner checks as in Equal, followed by an unsigned comparison of positions.
        if (!CellIsSet((Cell*)@as) || !CellsEqual((Cell*)@as, (Cell*)by))
        {
            ReportInvalidParameter();
        }
        int @if;
        if ((uint)(*(int*)((nint)@as + 4)) < (uint)(*(int*)((nint)by + 4)))
        {
            @if = 1;
        }
        else
        {
            @if = 0;
        }
        bool @do = @if != 0;
        return @do;
    }

    internal unsafe static Item28* ElementAt(Table28* @as, uint by)
    {
        // Valid indexes run from 0 to Count - 1.
        if (by >= Count(@as))
        {
            ReportInvalidParameter();
        }
        // Elements are 28 bytes each from the start at offset 12. Example: index 2 is at start +
        // 56.
        Item28* @do = (Item28*)(*(int*)((nint)@as + 12) + (int)((by * 28)));
        return @do;
    }

    internal unsafe static void Destroy(TreeRoot* @as)
    {
        Destroy(((TreeBody*)@as));
    }

    internal unsafe static void Destroy(TreeBody* @as)
    {
        Destroy(((TreeNodes*)@as));
    }

    internal unsafe static void Destroy(TreeNodes* @as)
    {
        Destroy(((TreeAlloc*)@as));
    }

    internal unsafe static void Destroy(TreeAlloc* @as)
    {
        Destroy(((TreeAllocBase*)@as));
    }

    internal unsafe static Item28* GetKey(TreeNodes.Node* @as)
    {
        // The key is the start of the node's value at offset 12, reinterpreted as an Item28.
        var by = AsItem(GetValue(@as));
        return by;
    }

    internal unsafe static TreeCore.Iterator* GetEnd(TreeCore* @as, TreeCore.Iterator* by)
    {
        // The tree's end is the head node stored at offset 24, not a null pointer.
        InitIterator(by, (TreeNodes.Node*)*(int*)((nint)@as + 24), @as);
        var @do = by;
        return @do;
    }

    internal unsafe static TreeCore.Iterator* LowerBound(TreeCore* @as, TreeCore.Iterator* by, Item28* @do)
    {
        InitIterator(by, LowerBoundNode(@as, @do), @as);
        TreeCore.Iterator* @if = by;
        return @if;
    }

    internal unsafe static NativeStructH* Construct(NativeStructH* @as)
    {
        return @as;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool Compare(KeyCompare* @as, Item28* by, Item28* @do)
    {
        // The comparator object is not read. Ordering comes entirely from KeyLess.
        bool @if = KeyLess(by, @do);
        return @if;
    }

    internal unsafe static Iterator52* InitIterator(Iterator52* @as, Record52* by, HandleRef* @do)
    {
        InitCursor((Cursor52*)@as, by, @do);
        return @as;
    }

    internal unsafe static Record52* Current(Iterator52* @as)
    {
        var by = Current(((Cursor52*)@as));
        return by;
    }

    internal unsafe static Cursor52* Increment(Cursor52* @as)
    {
        if (!CellIsSet((Cell*)@as))
        {
            ReportInvalidParameter();
        }
        // Moving is refused once the cursor reaches the owner's end at offset 16. The last valid
        // step lands exactly on end.
        if ((uint)(*(int*)((nint)@as + 4)) >= (uint)(*(int*)((nint)GetCellOwner((Cell*)@as) + 16)))
        {
            ReportInvalidParameter();
        }
        *(int*)((nint)@as + 4) = *(int*)((nint)@as + 4) + 52; // 52 bytes per element
        var by = @as;
        return by;
    }

    internal unsafe static uint Count(Table28* @as)
    {
        // Divides the byte span by 28 instead of shifting, because 28 is not a power of two.
        uint by = (uint)((*(int*)((nint)@as + 16) - *(int*)((nint)@as + 12)) / 28); // 28 bytes per element
        return by;
    }

    internal unsafe static TreeEntry* Dereference(TreeCore.Iterator* @as)
    {
        var by = Current(((TreeCore.ConstIterator*)@as));
        return by;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool Equal(TreeCore.ConstIterator* @as, TreeCore.ConstIterator* by)
    {
        if (!CellIsSet((Cell*)@as) || !CellsEqual((Cell*)@as, (Cell*)by))
        {
            ReportInvalidParameter();
        }
        int @if;
        // Tree cursors compare by node address once they are shown to share an owner.
        if (*(int*)((nint)@as + 4) == *(int*)((nint)by + 4))
        {
            @if = 1;
        }
        else
        {
            @if = 0;
        }
        bool @do = @if != 0;
        return @do;
    }

    internal unsafe static TreeNodes.Node* GetNode(TreeCore.ConstIterator* @as)
    {
        TreeNodes.Node* by = (TreeNodes.Node*)*(int*)((nint)@as + 4);
        return by;
    }

    internal unsafe static void Destroy(ListHolder* @as)
    {
        Destroy(((ListHolderBase*)@as));
    }

    internal unsafe static void ReleaseRecords(Table52* @as)
    {
        // Destruction and freeing happen only for a non-null start. The freed count spans the
        // capacity from offset 12 to offset 20, not just the used part.
        if (*(int*)((nint)@as + 12) != 0)
        {
            DestroyRange(@as, (Record52*)*(int*)((nint)@as + 12), (Record52*)*(int*)((nint)@as + 16));
            Deallocate((NativeStructJ*)((nint)@as + 8), (Record52*)*(int*)((nint)@as + 12), (uint)((*(int*)((nint)@as + 20) - *(int*)((nint)@as + 12)) / 52)); // 52 bytes per element
        }
        *(int*)((nint)@as + 12) = 0;
        *(int*)((nint)@as + 16) = 0;
        *(int*)((nint)@as + 20) = 0;
    }

    internal unsafe static sbyte* GetFlagsPointer(TreeNodes.Node* @as)
    {
        // A nonzero byte at offset 93 marks the head node. InitTree sets it, and LowerBoundNode
        // stops its descent on it.
        sbyte* by = ((sbyte*)((nint)@as + 93));
        return by;
    }

    internal unsafe static TreeNodes.Node** LeftRef(TreeNodes.Node* @as)
    {
        // Node layout: left child at 0, parent at 4, right child at 8 and the stored value at 12.
        TreeNodes.Node** by = (TreeNodes.Node**)@as;
        return by;
    }

    internal unsafe static TreeNodes.Node** ParentRef(TreeNodes.Node* @as)
    {
        TreeNodes.Node** by = ((TreeNodes.Node**)((nint)@as + 4));
        return by;
    }

    internal unsafe static TreeNodes.Node** RightRef(TreeNodes.Node* @as)
    {
        TreeNodes.Node** by = ((TreeNodes.Node**)((nint)@as + 8));
        return by;
    }

    internal unsafe static TreeEntry* GetValue(TreeNodes.Node* @as)
    {
        TreeEntry* by = ((TreeEntry*)((nint)@as + 12));
        return by;
    }

    internal unsafe static TreeCore.Iterator* GetBegin(TreeCore* @as, TreeCore.Iterator* by)
    {
        // Begin is the node recorded as leftmost. In an empty tree this is the head, so begin
        // equals end.
        InitIterator(by, (TreeNodes.Node*)*(int*)LeftmostRef(@as), @as);
        var @do = by;
        return @do;
    }

    internal unsafe static uint GetCount(TreeCore* @as)
    {
        // The element count is kept at offset 28.
        uint by = ((uint)(*(int*)((nint)@as + 28)));
        return by;
    }

    /// <summary>
    /// Builds an empty tree: a single flagged head node serves as root, leftmost and rightmost, and
    /// the count is 0. Every lookup and iterator on this tree relies on these links pointing to the
    /// head.
    /// </summary>
    internal unsafe static void InitTree(TreeCore* @as)
    {
        *(int*)((nint)@as + 24) = (int)CreateHeadNode(@as);
        *GetFlagsPointer((TreeNodes.Node*)*(int*)((nint)@as + 24)) = 1;
        *(int*)RootRef(@as) = *(int*)((nint)@as + 24);
        *(int*)LeftmostRef(@as) = *(int*)((nint)@as + 24);
        *(int*)RightmostRef(@as) = *(int*)((nint)@as + 24);
        *(int*)((nint)@as + 28) = 0;
    }

    internal unsafe static TreeNodes.Node* LowerBoundNode(TreeCore* @as, Item28* by)
    {
        // Descends from the root, remembering the last node whose key is not less than the search
        // key. The head node is the result when no such node exists.
        TreeNodes.Node* @do = (TreeNodes.Node*)*(int*)RootRef(@as);
        TreeNodes.Node* @if = (TreeNodes.Node*)*(int*)((nint)@as + 24);
        while (*GetFlagsPointer(@do) == 0)
        {
            // Example: with keys 10, 20 and 30 and a search for 15, root 20 becomes the candidate
            // and the search moves left to 10. Since 10 < 15 it goes right, reaches a flagged node
            // and stops, returning 20.
            if (Compare((KeyCompare*)((nint)@as + 8), GetKey(@do), by))
            {
                @do = (TreeNodes.Node*)*(int*)RightRef(@do);
            }
            else
            {
                @if = @do;
                @do = (TreeNodes.Node*)*(int*)LeftRef(@do);
            }
        }
        TreeNodes.Node* @in = @if;
        return @in;
    }

    internal unsafe static TreeNodes.Node** RightmostRef(TreeCore* @as)
    {
        // Rightmost is stored as the head node's right link.
        var by = RightRef((TreeNodes.Node*)*(int*)((nint)@as + 24));
        return by;
    }

    internal unsafe static Item28* AsItem(TreeEntry* @as)
    {
        Item28* by = (Item28*)@as;
        return by;
    }

    [System.Runtime.CompilerServices.SpecialName]
    internal unsafe static NativeStructH* Assign(NativeStructH* @as, NativeStructH* by)
    {
        // Copies nothing; the assignment only returns the destination.
        return @as;
    }

    internal unsafe static void Deallocate(NodeAllocator* @as, TreeNodes.Node* by, uint @do)
    {
        // Frees the node memory. The count argument is ignored.
        FreeMemory2((void*)by);
    }

    internal unsafe static void Destroy(NodePtrAllocator* @as, TreeNodes.Node** by)
    {
        DestroyPointer(by);
    }

    internal unsafe static Cursor52* InitCursor(Cursor52* @as, Record52* by, HandleRef* @do)
    {
        {
            InitBase((Cursor52Base*)@as);
            // Uses the same inclusive begin-to-end bounds check as InitConstIterator, but for
            // 52-byte records.
            if (@do == null || (uint)(*(int*)((nint)@do + 12)) > (uint)by || (uint)by > (uint)(*(int*)((nint)@do + 16)))
            {
                ReportInvalidParameter();
            }
            AssignCell((Cell*)@as, @do);
            *(int*)((nint)@as + 4) = (int)by;
            return @as;
        }
    }

    internal unsafe static Record52* Current(Cursor52* @as)
    {
        if (!CellIsSet((Cell*)@as))
        {
            ReportInvalidParameter();
        }
        // Dereferencing is refused at or past the owner's end at offset 16.
        if ((uint)(*(int*)((nint)@as + 4)) >= (uint)(*(int*)((nint)GetCellOwner((Cell*)@as) + 16)))
        {
            ReportInvalidParameter();
        }
        Record52* by = (Record52*)*(int*)((nint)@as + 4);
        return by;
    }

    internal unsafe static TreeCore.Iterator* InitIterator(TreeCore.Iterator* @as, TreeNodes.Node* by, TreeCore* @do)
    {
        InitConstIterator((TreeCore.ConstIterator*)@as, by, @do);
        return @as;
    }

    internal unsafe static TreeCore.ConstIterator* ConstructEmpty(TreeCore.ConstIterator* @as)
    {
        InitBase((TreeIteratorBase*)@as);
        *(int*)((nint)@as + 4) = 0;
        return @as;
    }

    internal unsafe static TreeEntry* Current(TreeCore.ConstIterator* @as)
    {
        if (!CellIsSet((Cell*)@as))
        {
            ReportInvalidParameter();
        }
        // The head node at the owner's offset 24 is the end position and cannot be dereferenced.
        if (*(int*)((nint)@as + 4) == *(int*)((nint)GetCellOwner((Cell*)@as) + 24))
        {
            ReportInvalidParameter();
        }
        TreeEntry* by = GetValue((TreeNodes.Node*)*(int*)((nint)@as + 4));
        return by;
    }

    internal unsafe static TreeCore.ConstIterator* Increment(TreeCore.ConstIterator* @as)
    {
        MoveNext(@as);
        var by = @as;
        return by;
    }

    internal unsafe static TreeCore.ConstIterator* Decrement(TreeCore.ConstIterator* @as)
    {
        MovePrevious(@as);
        var by = @as;
        return by;
    }

    internal unsafe static Cursor52Base* InitBase(Cursor52Base* @as)
    {
        InitBase((Cursor52Root*)@as);
        return @as;
    }

    internal unsafe static TreeIteratorBase* InitBase(TreeIteratorBase* @as)
    {
        InitBase((TreeIteratorRoot*)@as);
        return @as;
    }

    internal unsafe static Cursor52Root* InitBase(Cursor52Root* @as)
    {
        ClearCell((Cell*)@as);
        return @as;
    }

    internal unsafe static TreeIteratorRoot* InitBase(TreeIteratorRoot* @as)
    {
        ClearCell((Cell*)@as);
        return @as;
    }

    internal unsafe static Cursor52* GetBegin(Table52* @as, Cursor52* by)
    {
        InitCursor(by, (Record52*)*(int*)((nint)@as + 12), (HandleRef*)@as);
        var @do = by;
        return @do;
    }

    internal unsafe static Cursor52* GetEnd(Table52* @as, Cursor52* by)
    {
        InitCursor(by, (Record52*)*(int*)((nint)@as + 16), (HandleRef*)@as);
        var @do = by;
        return @do;
    }

    internal unsafe static uint Count(Table52* @as)
    {
        uint by = (uint)((*(int*)((nint)@as + 16) - *(int*)((nint)@as + 12)) / 52); // 52 bytes per element
        return by;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool ReserveRecords(Table52* @as, uint by)
    {
        *(int*)((nint)@as + 12) = 0;
        *(int*)((nint)@as + 16) = 0;
        *(int*)((nint)@as + 20) = 0;
        bool @do;
        // A zero count allocates nothing and returns false.
        if (by == 0U)
        {
            @do = false;
        }
        else
        {
            // Counts above MaxCount go to the length-error path instead of being allocated.
            if (MaxCount(@as) < by)
            {
                ThrowLengthError();
            }
            else
            {
                *(int*)((nint)@as + 12) = (int)Allocate((NativeStructJ*)((nint)@as + 8), by);
                *(int*)((nint)@as + 16) = *(int*)((nint)@as + 12);
                *(int*)((nint)@as + 20) = *(int*)((nint)@as + 12) + (int)(by * 52); // 52 bytes per element
            }
            @do = true;
        }
        return @do;
    }

    internal unsafe static void DestroyRange(Table52* @as, Record52* by, Record52* @do)
    {
        // The allocator embedded at offset 8 is passed along with the range.
        DestroyRange(by, @do, (NativeStructJ*)((nint)@as + 8));
    }

    internal unsafe static NativeStructJ* Construct(NativeStructJ* @as)
    {
        return @as;
    }

    [System.Runtime.CompilerServices.SpecialName]
    internal unsafe static NativeStructJ* Assign(NativeStructJ* @as, NativeStructJ* by)
    {
        return @as;
    }

    internal unsafe static void Deallocate(NativeStructJ* @as, Record52* by, uint @do)
    {
        FreeMemory2((void*)by);
    }

    internal unsafe static sbyte* GetNamePointer(TreeNodes.Node* @as)
    {
        // Returns the byte at offset 92, just before the head-node flag at offset 93.
        sbyte* by = ((sbyte*)((nint)@as + 92));
        return by;
    }

    internal unsafe static uint GetSizeFromHeader(TreeCore* @as)
    {
        // Returns the size reported by the structure embedded at offset 20.
        uint by = GetSize((NativeStructH*)((nint)@as + 20));
        return by;
    }
}
