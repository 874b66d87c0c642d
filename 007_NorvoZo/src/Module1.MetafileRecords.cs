internal partial class Module1
{
	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	internal static unsafe bool TryReadMetafileBounds(Connection* connection, byte* data, uint length)
	{
		if (length < 108u)
		{
			return false;
		}
		byte* conn = (byte*)connection;
		if (*(int*)data != 1 || *(int*)(data + 40) != 1179469088)
		{
			return false;
		}
		if (*(int*)(data + 72) != 0 && *(int*)(data + 80) != 0)
		{
			*(int*)(conn + 24) = RoundToInt(25.4 * *(int*)(data + 72) / *(int*)(data + 80));
		}
		else
		{
			*(int*)(conn + 24) = 300;
		}
		double scale = *(int*)(conn + 24) / 2540d;
		*(int*)(conn + 12) = RoundToInt(*(int*)(data + 28) * scale);
		*(int*)(conn + 8) = RoundToInt(*(int*)(data + 24) * scale);
		*(int*)(conn + 20) = RoundToInt(*(int*)(data + 36) * scale);
		*(int*)(conn + 16) = RoundToInt(*(int*)(data + 32) * scale);
		*(int*)(conn + 68) = 8;
		*(int*)(conn + 72) = *(int*)(data + 32) - *(int*)(data + 24);
		*(int*)(conn + 76) = *(int*)(data + 36) - *(int*)(data + 28);
		return true;
	}

	internal static unsafe ByteQueueOwner* CopyValue(ByteQueueOwner* target, ByteQueueOwner* source)
	{
		// Copies through the Block layout, so both queue owners must begin with the same
		// two-pointer range that CopyBlock reads.
		CopyBlock((Block*)target, (Block*)source);
		return target;
	}

	/// <summary>
	/// Assigns source's bytes to target, reusing storage where possible. Offset 12 is the begin
	/// pointer, 16 the end, and 20 the end of capacity. The call is a no-op when both pointers are
	/// the same, and an empty source just clears the target.
	/// </summary>
	internal static unsafe RegionData* CombineRegions(RegionData* target, RegionData* source)
	{
		byte* dst = (byte*)target;
		byte* src = (byte*)source;
		if (target != source)
		{
			if (SegmentLength(source) == 0u)
			{
				ClearRegion(target);
			}
			else if (SegmentLength(source) <= SegmentLength(target))
			{
				// The source is no longer than the current contents: copy it over the front, pass
				// the leftover tail to CopyBytesRange, then pull the end back to the source
				// length.
				byte* newEnd = CopyByteSpan(*(byte**)(src + 12), *(byte**)(src + 16), *(byte**)(dst + 12));
				CopyBytesRange(target, newEnd, *(byte**)(dst + 16));
				*(byte**)(dst + 16) = *(byte**)(dst + 12) + (int)SegmentLength(source);
			}
			else if (SegmentLength(source) <= SegmentCapacity(target))
			{
				// The source is longer than the contents but within capacity. The first
				// SegmentLength(target) bytes overwrite the existing ones, and FindBytes writes
				// the remainder starting at the old end, returning the new end.
				byte* middle = *(byte**)(src + 12) + (int)SegmentLength(target);
				CopyByteSpan(*(byte**)(src + 12), middle, *(byte**)(dst + 12));
				*(byte**)(dst + 16) = FindBytes(target, middle, *(byte**)(src + 16), *(byte**)(dst + 16));
			}
			else
			{
				// Capacity is too small: the old contents and allocation are released (size taken
				// as capacity end minus begin) before a fresh reservation of the source length is
				// filled.
				if (*(byte**)(dst + 12) != null)
				{
					CopyBytesRange(target, *(byte**)(dst + 12), *(byte**)(dst + 16));
					FreeBytes((NativeStructS*)(dst + 8), *(byte**)(dst + 12), (uint)(*(byte**)(dst + 20) - *(byte**)(dst + 12)));
				}
				if (TryReserve(target, SegmentLength(source)))
				{
					*(byte**)(dst + 16) = FindBytes(target, *(byte**)(src + 12), *(byte**)(src + 16), *(byte**)(dst + 12));
				}
			}
		}
		return target;
	}

	/// <summary>
	/// Resets first, so the owner ends up holding only the region's bytes rather than appending to
	/// what it had.
	/// </summary>
	internal static unsafe ByteQueueOwner* ReplaceWithRegion(ByteQueueOwner* owner, RegionData* region)
	{
		ResetBlock((Block*)owner);
		AppendRegion(owner, region);
		return owner;
	}

	internal static unsafe void CopyBlock(Block* target, Block* source)
	{
		// The range is read from the source's first two pointer-sized fields: begin at offset 0,
		// end at offset 4.
		SetBlockRange(target, *(byte**)source, *(byte**)((byte*)source + 4));
	}

	internal static unsafe byte* FindBytes(RegionData* region, byte* first, byte* last, byte* destination)
	{
		// Forwards to CopyBytesInto with the region's field at offset 8. Callers use the returned
		// pointer as the region's new end.
		return CopyBytesInto(first, last, destination, (NativeStructS*)((byte*)region + 8));
	}

	internal static unsafe void FreeMemory2(void* memory)
	{
		// Null memory, or a process heap not yet set, makes this a no-op, so callers may pass a
		// pointer that failed to load.
		if (memory != null && processHeap != null)
		{
			HeapFreeBlock(processHeap, 0u, memory);
		}
	}

	internal static unsafe void ReleaseBuffer(Buffer* buffer)
	{
		ReleaseBufferBase(buffer);
	}

	internal static unsafe void ResetBuffer(Buffer* buffer)
	{
		// Frees the block at offset 8 and clears the pointer so a second reset does not free it
		// twice, then zeroes the three counters that follow it.
		byte* fields = (byte*)buffer;
		if (*(void**)(fields + 8) != null)
		{
			FreeBufferMemory(*(void**)(fields + 8));
			*(void**)(fields + 8) = null;
		}
		*(int*)(fields + 20) = 0;
		*(int*)(fields + 16) = 0;
		*(int*)(fields + 12) = 0;
	}

	internal static unsafe void DisposeBuffer(Buffer* buffer)
	{
		byte* fields = (byte*)buffer;
		// Order matters: the queue view is cleared and the primary block freed before the block at
		// offset 24, and the field at offset 36 is left at -1.
		ClearRegion(GetQueueView((ByteQueueOwner*)buffer));
		ResetBuffer(buffer);
		if (*(void**)(fields + 24) != null)
		{
			FreeBufferMemory(*(void**)(fields + 24));
			*(void**)(fields + 24) = null;
		}
		*(int*)(fields + 36) = -1;
	}

	internal static unsafe void DisposeAndRelease(Buffer* buffer)
	{
		DisposeBuffer(buffer);
		ReleaseBuffer(buffer);
	}

	internal static unsafe void ClearHeapBlock(Buffer* buffer)
	{
		byte* fields = (byte*)buffer;
		// The counters at 28 and 32 are zeroed only when a block was present; with none they keep
		// their values.
		if (*(void**)(fields + 24) != null)
		{
			FreeBufferMemory(*(void**)(fields + 24));
			*(void**)(fields + 24) = null;
			*(int*)(fields + 32) = 0;
			*(int*)(fields + 28) = 0;
		}
	}

	internal static unsafe void InitializeState(CacheEntry* entry)
	{
		// Puts the entry into its starting state: base item, empty region at offset 28, -1 at
		// offset 52, 100 at offset 56, eight zero bytes at offset 60, and a reset pair at offset
		// 68.
		byte* fields = (byte*)entry;
		InitializeItem((Item28*)entry);
		ClearRegion((RegionData*)(fields + 28));
		*(int*)(fields + 52) = -1;
		*(short*)(fields + 56) = 100;
		FillMemory(fields + 60, 0, 8u);
		ResetPair((Pair*)(fields + 68));
	}

	internal static unsafe int ReadFileBlock(void* handle, int size, void* buffer)
	{
		// Always uses the wide read, unlike ReadBlockChecked, which branches on UnicodeMode.
		return ReadObjectWide(handle, size, buffer);
	}

	internal static unsafe void CloseHandleOf(Handle2* handle)
	{
		// The native handle lives at offset 4, the same field WaitForHandle waits on.
		CloseNativeHandle(*(void**)((byte*)handle + 4));
	}

	internal static unsafe void CloseTypedHandle(TypedHandle* handle)
	{
		ReleaseHandle((Handle2*)handle);
	}

	internal static unsafe void CloseOtherHandle(OtherHandle* handle)
	{
		ReleaseHandle((Handle2*)handle);
	}

	internal static unsafe uint* MaxPointer(uint* left, uint* right)
	{
		// Returns the pointer, not the value. On a tie the left pointer wins.
		return *left < *right ? right : left;
	}

	/// <summary>
	/// Handles one record: the function code is at entry offset 4 and its first parameter at offset
	/// 6. Every path returns 1 except code 38 or 1062 with parameter 9, which returns 0 without
	/// playing.
	/// </summary>
	internal static unsafe int ProcessRecord(Record* record, Header* handles, Entry* entry, int objectCount, int reserved)
	{
		int result = 1;
		byte* fields = (byte*)entry;
		switch (*(ushort*)(fields + 4))
		{
			case 564:
				// The parameter indexes the handle table. Out-of-range indices are ignored, and
				// this code is never played directly.
				if (*(ushort*)(fields + 6) < objectCount)
				{
					SelectHandle(record, *(int*)((byte*)handles + *(ushort*)(fields + 6) * 4), 1);
				}
				break;
			case 38:
			case 1062:
				if (*(ushort*)(fields + 6) != 9)
				{
					PlayRecord(record, handles, entry, (uint)objectCount);
				}
				else
				{
					result = 0;
				}
				break;
			// Like the 38/1062 case, parameter 9 is skipped, but here the result stays 1.
			case 1574:
				if (*(ushort*)(fields + 6) != 9)
				{
					PlayRecord(record, handles, entry, (uint)objectCount);
				}
				break;
			default:
				PlayRecord(record, handles, entry, (uint)objectCount);
				break;
		}
		return result;
	}

	internal static unsafe void QueryResolution(Connection* connection, Record* record, Caps* caps)
	{
		// With no record supplied, a temporary context is acquired for the two queries and
		// released afterwards. A caller-supplied context is never released here.
		Record* context = record;
		if (record == null)
		{
			context = AcquireDeviceContext(null);
		}
		*(int*)caps = QueryCaps(context, 88);
		*(int*)((byte*)caps + 4) = QueryCaps(context, 90);
		if (context != record)
		{
			ReleaseDeviceContext(null, context);
		}
	}

	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	internal static unsafe bool TryRenderRecord(Connection* connection, Command* command)
	{
		byte* conn = (byte*)connection;
		byte* cmd = (byte*)command;
		byte* data = null;
		bool rendered = false;
		// Draws only when the command's size fields at 50 and 54 are at least the connection's at
		// 232 and 236 and a resource is attached at offset 0.
		if (*(int*)(cmd + 50) >= *(int*)(conn + 232) && *(int*)(cmd + 54) >= *(int*)(conn + 236) && *(Resource**)conn != null)
		{
			data = (byte*)LoadResource(connection, *(Resource**)conn);
			// The size is queried again because LoadResource does not return it. LoadResource
			// returns null for any object type other than 9.
			uint dataSize = data != null ? GetResourceBits(*(Resource**)conn, 0u, null) : 0u;
			uint recordOffset = (uint)*(int*)(conn + 228);
			// The record offset comes from offset 228. The record needs at least 6 bytes after it:
			// a 4-byte size and the 2-byte code at record offset 4 read by the switch.
			if (data != null && recordOffset <= dataSize && dataSize - recordOffset >= 6u)
			{
				uint available = dataSize - recordOffset;
				// Bit 1 of the command flags at offset 34 selects mirrored drawing for the Begin
				// stage.
				bool mirrored = (*(int*)(cmd + 34) & 2) != 0;
				byte* record = data + recordOffset;
				switch (*(ushort*)(record + 4))
				{
					case 2368:
					{
						if (available < 62u)
						{
							break;
						}
						uint colorCount;
						// A zero colour count with a depth of 1 to 8 means a full palette: depth 4
						// gives 1 << 4 = 16 entries, or 64 bytes before the pixels. Otherwise the
						// stored count is used.
						if (*(int*)(record + 54) == 0 && *(ushort*)(record + 36) <= 8 && *(ushort*)(record + 36) != 0)
						{
							colorCount = 1u << *(ushort*)(record + 36);
						}
						else
						{
							colorCount = (uint)*(int*)(record + 54);
						}
						if (!BitmapFitsInRecord(record, available, 22u, colorCount))
						{
							break;
						}
						// 62 is the 22-byte header offset plus the 40-byte info header that
						// BitmapFitsInRecord assumes. The palette follows, four bytes per entry.
						byte* bits = record + 62 + (int)(colorCount * 4u);
						SetDrawMode(connection, *(int*)cmd, Connection.DrawStage.Begin, mirrored, *(ushort*)(cmd + 32));
						// The destination rectangle comes from the command's left, top, right and
						// bottom at offsets 8 to 20, converted to a width and height. In this case
						// the source starts at 0,0 with the connection's sizes.
						DrawBitmap(*(int*)cmd, *(int*)(cmd + 8), *(int*)(cmd + 12), *(int*)(cmd + 16) - *(int*)(cmd + 8), *(int*)(cmd + 20) - *(int*)(cmd + 12), 0, 0, *(int*)(conn + 232), *(int*)(conn + 236), bits, (BitmapInfoHeader*)(record + 22), 0u, 13369376u);
						// The End stage always gets mirrored false and 100, whatever the Begin
						// call used.
						SetDrawMode(connection, *(int*)cmd, Connection.DrawStage.End, false, (ushort)100);
						rendered = true;
						break;
					}
					case 2881:
					{
						if (available < 66u)
						{
							break;
						}
						uint colorCount;
						// Same palette rule as the 2368 case, with every field shifted four bytes
						// later: depth at 40, count at 58.
						if (*(int*)(record + 58) == 0 && *(ushort*)(record + 40) <= 8 && *(ushort*)(record + 40) != 0)
						{
							colorCount = 1u << *(ushort*)(record + 40);
						}
						else
						{
							colorCount = (uint)*(int*)(record + 58);
						}
						if (!BitmapFitsInRecord(record, available, 26u, colorCount))
						{
							break;
						}
						byte* bits = record + 66 + (int)(colorCount * 4u);
						SetDrawMode(connection, *(int*)cmd, Connection.DrawStage.Begin, mirrored, *(ushort*)(cmd + 32));
						// Here the source rectangle comes from the record's four shorts, read from
						// offset 16 down to 10.
						DrawBitmap(*(int*)cmd, *(int*)(cmd + 8), *(int*)(cmd + 12), *(int*)(cmd + 16) - *(int*)(cmd + 8), *(int*)(cmd + 20) - *(int*)(cmd + 12), (int)*(short*)(record + 16), (int)*(short*)(record + 14), (int)*(short*)(record + 12), (int)*(short*)(record + 10), bits, (BitmapInfoHeader*)(record + 26), 0u, 13369376u);
						SetDrawMode(connection, *(int*)cmd, Connection.DrawStage.End, false, (ushort)100);
						rendered = true;
						break;
					}
					case 3907:
					{
						if (available < 68u)
						{
							break;
						}
						uint colorCount;
						// Same palette rule, shifted six bytes from the 2368 case: header at 28,
						// pixels at 68.
						if (*(int*)(record + 60) == 0 && *(ushort*)(record + 42) <= 8 && *(ushort*)(record + 42) != 0)
						{
							colorCount = 1u << *(ushort*)(record + 42);
						}
						else
						{
							colorCount = (uint)*(int*)(record + 60);
						}
						if (!BitmapFitsInRecord(record, available, 28u, colorCount))
						{
							break;
						}
						byte* bits = record + 68 + (int)(colorCount * 4u);
						SetDrawMode(connection, *(int*)cmd, Connection.DrawStage.Begin, mirrored, *(ushort*)(cmd + 32));
						// Unlike the other two cases, the ushort at record offset 10 is passed as
						// the second-to-last argument instead of 0.
						DrawBitmap(*(int*)cmd, *(int*)(cmd + 8), *(int*)(cmd + 12), *(int*)(cmd + 16) - *(int*)(cmd + 8), *(int*)(cmd + 20) - *(int*)(cmd + 12), (int)*(short*)(record + 18), (int)*(short*)(record + 16), (int)*(short*)(record + 14), (int)*(short*)(record + 12), bits, (BitmapInfoHeader*)(record + 28), (uint)*(ushort*)(record + 10), 13369376u);
						SetDrawMode(connection, *(int*)cmd, Connection.DrawStage.End, false, (ushort)100);
						rendered = true;
						break;
					}
				}
			}
		}
		// Runs on every path. FreeMemory2 ignores null when nothing was loaded.
		FreeMemory2(data);
		return rendered;
	}

	/// <summary>
	/// Checks that header, palette and pixel data all fit within available bytes. Everything is
	/// done in 64-bit, so bitsOffset cannot wrap, and available - bitsOffset cannot go negative
	/// once the first test passes.
	/// </summary>
	private static unsafe bool BitmapFitsInRecord(byte* record, uint available, uint headerOffset, uint colorCount)
	{
		ulong bitsOffset = headerOffset + 40ul + colorCount * 4ul;
		if (bitsOffset > available)
		{
			return false;
		}
		byte* info = record + headerOffset;
		int width = *(int*)(info + 4);
		int height = *(int*)(info + 8);
		int bitCount = *(ushort*)(info + 14);
		uint compression = *(uint*)(info + 16);
		ulong imageSize;
		if (compression == 0u || compression == 3u)
		{
			// A 15-bit depth is sized as 16.
			if (bitCount == 15)
			{
				bitCount = 16;
			}
			// Rows are padded to 32 bits. Width 10 at 24 bits gives (240 + 31) / 32 * 4 = 32
			// bytes, and height -5 gives 32 * 5 = 160. A negative width makes the stride negative
			// and is rejected.
			long stride = ((long)width * bitCount + 31L) / 32L * 4L;
			if (stride < 0L)
			{
				return false;
			}
			imageSize = (ulong)stride * (ulong)System.Math.Abs((long)height);
		}
		else
		{
			// For compression values other than 0 and 3 the stored image size is trusted instead
			// of computed.
			imageSize = *(uint*)(info + 20);
		}
		return imageSize <= available - bitsOffset;
	}

	/// <summary>
	/// Uses a two-call pattern: the size query with a null buffer, then the fill. The caller owns
	/// the returned buffer and releases it with FreeMemory2.
	/// </summary>
	internal static unsafe void* LoadResource(Connection* connection, Resource* resource)
	{
		if (GetObjectType(resource) != 9u)
		{
			return null;
		}
		uint size = GetResourceBits(resource, 0u, null);
		if (size == 0u)
		{
			return null;
		}
		byte* buffer = (byte*)AllocateMemory(size);
		if (GetResourceBits(resource, size, buffer) == 0u)
		{
			FreeMemory2(buffer);
			return null;
		}
		return buffer;
	}

	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	internal static unsafe bool TryReadResource(Connection* connection, Resource* resource, byte* buffer)
	{
		// The caller's buffer must already hold the full queried size; no length is checked here.
		uint size = GetResourceBits(resource, 0u, null);
		if (size == 0u)
		{
			return false;
		}
		if (GetResourceBits(resource, size, buffer) == 0u)
		{
			return false;
		}
		return true;
	}

	internal static unsafe byte* LoadTypedResource(Connection* connection, ResultBuffer* source, uint* size)
	{
		if (GetObjectType(source) != 13u)
		{
			return null;
		}
		*size = GetResultBufferBits(source, 0u, null);
		if (*size == 0u)
		{
			return null;
		}
		byte* buffer = (byte*)AllocateMemory(*size);
		if (GetResultBufferBits(source, *size, buffer) == 0u)
		{
			FreeMemory2(buffer);
			return null;
		}
		return buffer;
	}

	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	internal static unsafe bool TryReadTypedResource(Connection* connection, ResultBuffer* source, byte* buffer)
	{
		uint size = GetResultBufferBits(source, 0u, null);
		if (size == 0u)
		{
			return false;
		}
		if (GetResultBufferBits(source, size, buffer) == 0u)
		{
			return false;
		}
		return true;
	}

	internal static unsafe ResultBuffer* SetCurrentHandle(Connection* connection, ResultBuffer* source, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool makeCurrent)
	{
		// A copy is always made. When makeCurrent is false the caller owns it; otherwise the
		// connection's previous buffer is deleted and replaced, and the flag at offset 4 is set.
		ResultBuffer* copy = CopyResultBuffer(source, null);
		if (makeCurrent)
		{
			if (*(ResultBuffer**)connection != null)
			{
				DeleteResultBuffer(*(ResultBuffer**)connection);
			}
			*(ResultBuffer**)connection = copy;
			*(int*)((byte*)connection + 4) = 1;
		}
		return copy;
	}

	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	internal static unsafe bool TryGrowBuffer(Connection* connection)
	{
		byte* conn = (byte*)connection;
		bool changed = false;
		// Sizes here are stored in 16-bit words and doubled to bytes. Anything of 18 bytes or less
		// is left alone.
		if (*(byte**)(conn + 176) == null || (uint)*(int*)(conn + 180) <= 18u)
		{
			return changed;
		}
		uint next = 0u;
		bool foundEnd = false;
		byte* data = *(byte**)(conn + 176);
		// The total size in words at offset 6 is capped by the byte length at offset 180. For
		// example, 50 words gives 100 bytes and limit = 94.
		uint size = (uint)(*(int*)(data + 6) * 2);
		if (size > (uint)*(int*)(conn + 180))
		{
			size = (uint)*(int*)(conn + 180);
		}
		uint limit = size - 6u;
		// The header length in words at offset 2 gives the first record's offset: 9 words means
		// 18.
		uint offset = *(ushort*)(data + 2) * 2u;
		if (offset < 18u || size < 18u)
		{
			return changed;
		}
		while (offset <= limit)
		{
			byte* record = data + offset;
			uint recordSize = (uint)(*(int*)record * 2);
			if (recordSize < 6u)
			{
				break;
			}
			// A record with code 0 ends the walk. Its size is normalised to 3 words (6 bytes) and
			// changed is set only if this rewrote it.
			if (*(ushort*)(record + 4) == 0)
			{
				if (*(int*)record != 3)
				{
					*(int*)record = 3;
					changed = true;
				}
				foundEnd = true;
				break;
			}
			if (offset >= limit)
			{
				break;
			}
			next = offset + recordSize;
			if (next > size)
			{
				next = 0u;
				break;
			}
			offset = next;
		}
		// No growth happens when an end record was found or no valid next offset was reached.
		if (foundEnd || next == 0u)
		{
			return changed;
		}
		// When no end record is found, the walk's final next offset is where a 6-byte end record
		// goes: size 3 words, code 0. The size field is rewritten in words.
		size = next + 6u;
		byte* grown = (byte*)AllocateMemory(size);
		CopyMemory(grown, *(byte**)(conn + 176), next);
		// Bit 11 (2048) marks a buffer allocated by this method, so only such a buffer is freed.
		// Any other is left to its owner.
		if (((uint)*(int*)(conn + 140) >> 11 & 1u) != 0u)
		{
			FreeMemory2(*(byte**)(conn + 176));
		}
		*(int*)(conn + 180) = (int)size;
		*(byte**)(conn + 176) = grown;
		*(int*)(grown + 6) = (int)(size / 2u);
		byte* endRecord = grown + next;
		*(int*)endRecord = 3;
		*(short*)(endRecord + 4) = 0;
		*(int*)(conn + 140) = *(int*)(conn + 140) | 2048;
		changed = true;
		return changed;
	}

	internal static unsafe uint ResolveStatusCode(Connection* connection)
	{
		uint status = 0u;
		byte* conn = (byte*)connection;
		// Returns 6 when the queue at offset 28 is empty, 4 when no encoder exists for the format
		// at offset 64, and 0 after attaching the buffer.
		if (SegmentIsEmpty(GetQueueView((ByteQueueOwner*)(conn + 28))))
		{
			status = 6u;
		}
		else
		{
			Cell2* encoder = CreateEncoder((ImageFormat)*(int*)(conn + 64));
			if (encoder == null)
			{
				status = 4u;
			}
			else
			{
				AttachBuffer(encoder, (Buffer*)(conn + 28));
			}
		}
		return status;
	}

	internal static unsafe Descriptor* CreateDescriptor(int width, int height, int bitCount, byte** bits, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool topDown, Record* record)
	{
		Descriptor* descriptor = null;
		// Allocates 44 bytes but writes a 40-byte header size.
		BitmapInfoHeader* info = (BitmapInfoHeader*)AllocateMemory(44u);
		if (info != null)
		{
			byte* fields = (byte*)info;
			*(int*)fields = 40;
			*(int*)(fields + 4) = width;
			// The sign of height is discarded and set by topDown: height -20 gives 20 when topDown
			// is false and -20 when it is true.
			int absoluteHeight = height < 0 ? -height : height;
			*(int*)(fields + 8) = topDown ? -absoluteHeight : absoluteHeight;
			*(short*)(fields + 12) = 1;
			*(short*)(fields + 14) = (short)bitCount;
			*(int*)(fields + 16) = 0;
			descriptor = CreateDibSection(record, info, 0u, (void**)bits, null, 0u);
			// The header is freed as soon as CreateDibSection returns. Null is returned if
			// allocation fails.
			FreeMemory2(info);
		}
		return descriptor;
	}

	internal static unsafe void* AllocateAndCopy(Connection* connection, byte* data, uint length, uint* error, uint offset)
	{
		*error = 0u;
		if (data == null || length == 0u)
		{
			return null;
		}
		void* handle = AllocGlobal(8194u, length);
		if (handle == null)
		{
			*error = MakeErrorCode(3u, 15u, 0u);
			return null;
		}
		byte* locked = (byte*)LockGlobal(handle);
		if (locked == null)
		{
			*error = MakeErrorCode(3u, 15u, 0u);
			FreeGlobal(handle);
			return null;
		}
		// The caller must ensure offset plus length bytes are readable. The handle is unlocked
		// before it is returned.
		CopyMemory(locked, data + (int)offset, length);
		UnlockGlobal(handle);
		return handle;
	}

	/// <summary>
	/// Reads up to 44 bytes, because the last test reads an int at offset 40.
	/// </summary>
	internal static unsafe ImageFormat DetectFormat(byte* data)
	{
		if (data[0] == 66 && data[1] == 77)
		{
			return ImageFormat.Bmp;
		}
		if (*(int*)data == 2771273 || *(int*)data == 704662861)
		{
			return ImageFormat.Tiff;
		}
		if (*(int*)data == -1698247209)
		{
			return ImageFormat.Wmf;
		}
		if (data[0] == 71 && data[1] == 73 && data[2] == 70)
		{
			return ImageFormat.Gif;
		}
		if (data[0] == 255 && data[1] == 216 && data[2] == 255)
		{
			return ImageFormat.Jpeg;
		}
		if (*(int*)data == 1196314761 && *(int*)(data + 4) == 169478669)
		{
			return ImageFormat.Png;
		}
		// The same two tests TryReadMetafileBounds requires before reading bounds.
		if (*(int*)data == 1 && *(int*)(data + 40) == 1179469088)
		{
			return ImageFormat.Emf;
		}
		return ImageFormat.Unknown;
	}

	/// <summary>
	/// Each case counts 4-byte words per row: width 10 at 24 bits gives (30 + 3) / 4 = 8 words, or
	/// 32 bytes. Any unlisted depth gives 0.
	/// </summary>
	internal static int ComputeStride(int width, int bitsPerPixel)
	{
		int words;
		switch (bitsPerPixel)
		{
			case 1:
				words = (width + 31) / 32;
				break;
			case 4:
				words = (width + 7) / 8;
				break;
			case 8:
				words = (width + 3) / 4;
				break;
			case 15:
			case 16:
				words = (width + 1) / 2;
				break;
			case 24:
				words = (width * 3 + 3) / 4;
				break;
			case 32:
				words = width;
				break;
			default:
				words = 0;
				break;
		}
		return words * 4;
	}

	internal static unsafe int TrimToLastSeparator(char* buffer, uint size)
	{
		int length = (int)GetModulePath(moduleHandle, buffer, size);
		if (length != 0)
		{
			// Scans back from the terminator to the last backslash and cuts after it. For example,
			// a 14-character path whose last backslash is at index 6 gets a terminator at index 7
			// and returns 7. Without a backslash the scan stops at index 0, and 1 is returned.
			char* current = buffer + length;
			while (current > buffer && *current != '\\')
			{
				current--;
			}
			current[1] = '\0';
			length = (int)(current - buffer) + 1;
		}
		return length;
	}

	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	internal static unsafe bool IsValidHeader(byte* data, uint length)
	{
		// Needs 22 bytes, because the stored checksum is at offset 20.
		if (length < 22u)
		{
			return false;
		}
		SignatureHeader* header = (SignatureHeader*)data;
		if (*(int*)header == -1698247209)
		{
			ushort checksum = ComputeChecksum(header);
			ushort* stored = (ushort*)((byte*)header + 20);
			// A zero stored checksum is filled in and accepted, so this modifies the caller's
			// data.
			if (*stored == 0)
			{
				*stored = checksum;
				return true;
			}
			if (checksum == *stored)
			{
				return true;
			}
		}
		return false;
	}

	internal static unsafe void SetFlags(NativeWindowHandle* window, uint flags)
	{
		// Stored before posting so the value is in place when PostCommand runs.
		pendingFlags = flags;
		PostCommand(window, (ushort)1794);
	}

	internal static unsafe void ApplyRegion(Connection* connection, RegionData* region, ResultBuffer* source)
	{
		// An empty source records an error on the connection's field at offset 132. Otherwise the
		// region is sized first, then filled from byte 0.
		uint size = GetResultBufferBits(source, 0u, null);
		if (size == 0u)
		{
			SetError(*(int*)((byte*)connection + 132), MakeErrorCode(3u, 19u, 1u));
		}
		else
		{
			ReserveSegment(region, size);
			GetResultBufferBits(source, size, SegmentByteAt(region, 0u));
		}
	}

	internal static unsafe uint GetElementSize(Connection* connection, ImageFormat format)
	{
		switch (format)
		{
			case ImageFormat.Dib:
			case ImageFormat.Bmp:
				return 2u;
			case ImageFormat.Jpeg:
				return 8u;
			case ImageFormat.Png:
				return 4u;
			case ImageFormat.Wmf:
				return 1u;
			case ImageFormat.Emf:
				return 16u;
			default:
				return 0u;
		}
	}

	/// <summary>
	/// Checks bits in the order 16, 1, 2, 4, 8 and reduces flags to the first set one. For example,
	/// 6 becomes 2 and returns Bmp, while 17 becomes 16 and returns Emf. When no bit matches, flags
	/// are unchanged.
	/// </summary>
	internal static unsafe ImageFormat ExtractLowestBit(uint* flags)
	{
		if ((*flags & 16u) != 0u)
		{
			*flags = 16u;
			return ImageFormat.Emf;
		}
		if ((*flags & 1u) != 0u)
		{
			*flags = 1u;
			return ImageFormat.Wmf;
		}
		if ((*flags & 2u) != 0u)
		{
			*flags = 2u;
			return ImageFormat.Bmp;
		}
		if ((*flags & 4u) != 0u)
		{
			*flags = 4u;
			return ImageFormat.Png;
		}
		if ((*flags & 8u) != 0u)
		{
			*flags = 8u;
			return ImageFormat.Jpeg;
		}
		return ImageFormat.Unknown;
	}

	internal static unsafe ImageFormat ResolveFormat(Connection* connection, uint flags)
	{
		// Zero flags skip the registry lookup entirely.
		if (flags == 0u)
		{
			return ImageFormat.Unknown;
		}
		return LookupFormat(FormatRegistry.LookupKind.Flags, (int)flags);
	}

	internal static unsafe uint GetDefaultWidth(Connection* connection, RecordRef* record)
	{
		// Bit 512 of the record's field at offset 28 selects 120; otherwise 220.
		if ((*(int*)((byte*)record + 28) & 512) != 0)
		{
			return 120u;
		}
		return 220u;
	}

	internal static int ScaleValue(int value, int percent, int numerator, int denominator)
	{
		// value * numerator is a 32-bit product computed before the call.
		return MultiplyDivide(value * numerator, denominator, percent * 100);
	}

	internal static unsafe void WaitForHandle(Handle2* handle)
	{
		// uint.MaxValue is passed as the timeout, so this waits without a time limit.
		WaitForObject(*(void**)((byte*)handle + 4), uint.MaxValue);
	}

	internal static unsafe uint MeasureString(char* text)
	{
		// Each wrapper below follows the same pattern: call the wide function when UnicodeMode is
		// 1, otherwise convert each string to a freshly allocated narrow copy, call the ANSI form
		// and free the copies. A failed conversion passes null through.
		if (UnicodeMode == 1)
		{
			return MeasureStringWide(text);
		}
		sbyte* narrow = ConvertToNarrowString(text, null);
		uint result = MeasureStringAnsi(narrow);
		if (narrow != null)
		{
			FreeLocal(narrow);
		}
		return result;
	}

	internal static unsafe int ReadStringValue(char* text, InstanceHandle* instance)
	{
		if (UnicodeMode == 1)
		{
			return ReadStringValueWide(text, instance);
		}
		sbyte* narrow = ConvertToNarrowString(text, null);
		int result = ReadStringValueAnsi(narrow, instance);
		if (narrow != null)
		{
			FreeLocal(narrow);
		}
		return result;
	}

	internal static unsafe NativeWindowHandle* CreateSurface(uint extendedStyle, char* className, char* title, uint style, int x, int y, int width, int height, NativeWindowHandle* parent, Attributes* attributes, InstanceHandle* instance, void* parameter)
	{
		if (UnicodeMode == 1)
		{
			return CreateSurfaceWide(extendedStyle, className, title, style, x, y, width, height, parent, attributes, instance, parameter);
		}
		sbyte* narrowClassName = ConvertToNarrowString(className, null);
		sbyte* narrowTitle = ConvertToNarrowString(title, null);
		NativeWindowHandle* result = CreateSurfaceAnsi(extendedStyle, narrowClassName, narrowTitle, style, x, y, width, height, parent, attributes, instance, parameter);
		if (narrowClassName != null)
		{
			FreeLocal(narrowClassName);
		}
		if (narrowTitle != null)
		{
			FreeLocal(narrowTitle);
		}
		return result;
	}

	internal static unsafe void* OpenHandle(char* path, uint access, uint share, Options* options, uint creation, uint attributes, void* template)
	{
		if (UnicodeMode == 1)
		{
			return OpenHandleWide(path, access, share, options, creation, attributes, template);
		}
		sbyte* narrowPath = ConvertToNarrowString(path, null);
		void* result = OpenHandleAnsi(narrowPath, access, share, options, creation, attributes, template);
		if (narrowPath != null)
		{
			FreeLocal(narrowPath);
		}
		return result;
	}

	internal static unsafe int ReadBlockChecked(void* handle, int size, void* buffer)
	{
		if (UnicodeMode == 1)
		{
			return ReadObjectWide(handle, size, buffer);
		}
		int result = ReadObjectAnsi(handle, size, buffer);
		// On the ANSI path, a 60-byte result for object type 6 is widened to 92. With a 92-byte
		// buffer, the string at offset 28 is converted. With a null buffer, 92 is reported as the
		// size. A smaller buffer keeps 60.
		if (result == 60 && GetObjectType(handle) == 6u)
		{
			if (buffer != null)
			{
				if ((uint)size >= 92u)
				{
					AllocWideStringCopy((byte*)buffer + 28, 0);
					result = 92;
				}
			}
			else
			{
				result = 92;
			}
		}
		return result;
	}

	internal static unsafe Record* LoadDocument(char* path)
	{
		if (UnicodeMode == 1)
		{
			return LoadDocumentWide(path);
		}
		sbyte* narrowPath = ConvertToNarrowString(path, null);
		Record* result = LoadDocumentAnsi(narrowPath);
		if (narrowPath != null)
		{
			FreeLocal(narrowPath);
		}
		return result;
	}

	internal static unsafe Resource* SetResourceName(Resource* resource, char* name)
	{
		if (UnicodeMode == 1)
		{
			return SetResourceNameWide(resource, name);
		}
		sbyte* narrowName = ConvertToNarrowString(name, null);
		Resource* result = SetResourceNameAnsi(resource, narrowName);
		if (narrowName != null)
		{
			FreeLocal(narrowName);
		}
		return result;
	}

	internal static unsafe sbyte* ConvertToNarrowString(char* text, sbyte* destination)
	{
		sbyte* result = null;
		if (text != null)
		{
			uint length = 0u;
			char* current = text;
			// Counts characters up to the terminator. For "abc", length is 3.
			while (*current++ != '\0')
			{
				length++;
			}
			// With a distinct destination, converts straight into it, assuming length * 2 + 1
			// bytes of room, and writes an empty string on failure. Null is returned.
			if (destination != null && (void*)destination != (void*)text)
			{
				if (WideToMultiByte(0u, 0u, text, (int)length + 1, destination, (int)length * 2 + 1, null, null) == 0)
				{
					*destination = 0;
				}
			}
			else
			{
				// Otherwise (no destination, or destination aliasing text) the conversion goes
				// into a new buffer of (length + 1) * 2 bytes: 8 bytes for "abc".
				result = (sbyte*)AllocLocal(64u, (length + 1u) * 2u);
				if (result != null)
				{
					length = (uint)WideToMultiByte(0u, 0u, text, (int)length + 1, result, ((int)length + 1) * 2, null, null);
					if (length == 0u)
					{
						if (destination != null)
						{
							*destination = 0;
						}
						FreeLocal(result);
						result = null;
					}
					else if (destination != null)
					{
						CopyMemory(destination, result, length);
						FreeLocal(result);
						result = null;
					}
				}
			}
		}
		return result;
	}
}
