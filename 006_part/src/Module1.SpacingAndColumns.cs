/*
 * Keeps the spacing and column layout state that lives at fixed byte offsets inside a
 * Globals_Struct, reading and writing it through raw pointers. Set_Object_Font and Shift_Margins
 * edit a 14-slot table of 3-byte entries. Set_Space_To_Scale derives the ratio at gl+2264 to
 * gl+2260, which Set_Actual_Space_Scale then uses to quantize distances, and Align_Object stores
 * its result as the position at gl+2480. Get_Original_Space_Occupancy and
 * Get_Column_Space_Position resolve that position against column metrics, marking the object state
 * at gl+2332 first adjusted and then resolved so that repeat calls return early.
 * Apply_Column_Position then places the object according to the column state they leave behind.
 */
using System;

internal partial class Module1
{
	/// <summary>
	/// Inserts a size into the 14-slot table at gl+2157, where each slot is a kind byte followed by
	/// a 16-bit size and kind 5 marks the end; gl+2199 holds a count. Inserting before the first
	/// larger size keeps an ascending table ascending. Units 5 places the marker, and a size of
	/// zero or less with other units changes nothing.
	/// </summary>
	internal static unsafe void Set_Object_Font(Globals_Struct* gl, int size, uint units)
	{
		uint item;
		Object_Data_Item* object_2 = (Object_Data_Item*)((nint)gl + 2157);
		// The count is reset, then set to one past the slot that takes the marker, which is the
		// first slot that is empty or already the marker; if there is no such slot the count stays
		// zero.
		if (units == 5)
		{
			*(int*)((nint)gl + 2199) = 0;
			for (item = 0; item < 14; item++)
			{
				byte* entry = (byte*)object_2 + item * 3;
				if (*(ushort*)(entry + 1) == 0 || *entry == 5)
				{
					*(sbyte*)entry = 5;
					*(short*)(entry + 1) = (short)size;
					*(int*)((nint)gl + 2199) = (int)item + 1;
					break;
				}
			}
		}
		else if (size > 0)
		{
			for (item = 0; item < 14; item++)
			{
				byte* entry = (byte*)object_2 + item * 3;
				// Reaching the marker means every earlier size was smaller, so the size is
				// appended and the marker moves one slot down, making the count item + 2; a marker
				// in the last slot stops the loop and nothing is written.
				if (*entry == 5)
				{
					if (item >= 13)
					{
						break;
					}
					*(int*)((nint)gl + 2199) = (int)item + 2;
					*(sbyte*)(entry + 3) = 5;
					*(ushort*)(entry + 4) = *(ushort*)(entry + 1);
					*(sbyte*)entry = (sbyte)units;
					*(short*)(entry + 1) = (short)size;
					break;
				}
				else
				{
					uint font_size = *(ushort*)(entry + 1);
					// An empty slot or an equal size is overwritten in place, so a duplicate size
					// only replaces its units and leaves the count untouched.
					if ((font_size == 0) || (int)font_size == size)
					{
						*(sbyte*)entry = (sbyte)units;
						*(short*)(entry + 1) = (short)size;
						break;
					}
					else
					{
						if (font_size < (uint)size)
						{
							continue;
						}
						// A count of 14 stops the insert, while a zero count stays at zero rather
						// than being incremented.
						if (*(int*)((nint)gl + 2199) != 0)
						{
							if (*(int*)((nint)gl + 2199) == 14)
							{
								break;
							}
							*(int*)((nint)gl + 2199) += 1;
						}
						if (item != 13)
						{
							// Moves slots item through 12 down by one to open this slot, dropping
							// what was in slot 13. Example: with sizes 10, 30 and the marker,
							// inserting 20 skips 10, meets 30 at slot 1, shifts 30 and the marker
							// to slots 2 and 3, and writes 20 at slot 1.
							memcpy(entry + 3, entry, (14u - item - 1u) * 3u);
						}
						*(sbyte*)entry = (sbyte)units;
						*(short*)(entry + 1) = (short)size;
						break;
					}
				}
			}
		}
	}

	/// <summary>
	/// Removes slot number from the 3-byte table at item by moving the later slots up one, then
	/// writes kind 1 with size 0 into slot 13 at offset 39, so the table keeps 14 slots; a number
	/// of 13 or more only resets that last slot.
	/// </summary>
	internal static unsafe void Shift_Margins(Globals_Struct* gl, Object_Data_Item* item, uint number)
	{
		byte* item_2 = (byte*)item + 39;
		if (number < 13)
		{
			memcpy((byte*)item + number * 3, (byte*)item + number * 3 + 3, (14u - number - 1u) * 3u);
		}
		*(sbyte*)item_2 = 1;
		*(short*)(item_2 + 1) = 0;
	}

	/// <summary>
	/// Initializes the data block 12 bytes into the holder and returns the same holder pointer so
	/// the call can be chained.
	/// </summary>
	internal static unsafe Globals_Holder* Init_Globals(Globals_Holder* holder)
	{
		Init_Globals_Data((Globals_Data*)((nint)holder + 12));
		return holder;
	}

	/// <summary>
	/// Recomputes the position from gl+2468 minus gl+2476 and gl+1736, scaled with spaceJustify,
	/// offset by gl+1748 and snapped. When it differs from the position stored at gl+2480, the
	/// method saves the state at gl+2332, stores the new value, reports both the old and new
	/// positions, and moves the object to the opposite margin.
	/// </summary>
	internal static unsafe void Align_Object(Globals_Struct* gl, Object_Desc_Item* @object)
	{
		uint code_page;
		int page_width, margins, pos, opposite_margin;
		bool moved = false;
		pos = Snap_Position(gl, Set_Actual_Space_Scale(gl,
			*(int*)((nint)gl + 2468) - *(int*)((nint)gl + 2476) - *(int*)((nint)gl + 1736),
			spaceSizeType.spaceJustify) + *(int*)((nint)gl + 1748));

		// The opposite margin comes from one of three sources: it is taken relative to gl+1748
		// when gl+216 is set; otherwise it uses the first and second ints of the horizontal range
		// when gl+2276 is zero; else it is mirrored from the vertical range.
		if ((*(int*)((nint)gl + 216) != 0))
		{
			opposite_margin = pos - *(int*)((nint)gl + 1748);
		}
		else if (*(int*)((nint)gl + 2276) == 0)
		{
			opposite_margin = pos - *(int*)Get_Horizontal_Range(gl) + *(int*)((nint)Get_Horizontal_Range(gl) + 4);
		}
		else
		{
			opposite_margin = *(int*)Get_Vertical_Range(gl) - pos + *(int*)((nint)Get_Vertical_Range(gl) + 4);
		}

		margins = pos;

		// An unchanged position leaves moved false, so nothing is saved, reported or moved.
		if (margins != *(int*)((nint)gl + 2480))
		{
			Save_GS_Object((Object_Data_Area.State*)((nint)gl + 2332), true);
			moved = true;
			page_width = *(int*)((nint)gl + 2480);
			*(int*)((nint)gl + 2480) = margins;
			// Under Object_Is_Ideal3 each position is reported twice, once with no flags and once
			// offset by gl+2428 as bottom-justified; otherwise the value at gl+2276 is passed as
			// the flags.
			if (Object_Is_Ideal3((Object_Data_Area.State*)((nint)gl + 2332)))
			{
				Report_Object_Alignment(gl, *(int*)@object, page_width, alAttribFlags.alNone);
				Report_Object_Alignment(gl, *(int*)@object, page_width + *(int*)((nint)gl + 2428),
					alAttribFlags.alBottomJustified);
				Report_Object_Alignment(gl, *(int*)@object, margins, alAttribFlags.alNone);
				Report_Object_Alignment(gl, *(int*)@object, margins + *(int*)((nint)gl + 2428),
					alAttribFlags.alBottomJustified);
			}
			else
			{
				Report_Object_Alignment(gl, *(int*)@object, page_width,
					(alAttribFlags)(*(int*)((nint)gl + 2276)));
				Report_Object_Alignment(gl, *(int*)@object, margins,
					(alAttribFlags)(*(int*)((nint)gl + 2276)));
			}
		}

		// For a non-OpenType font with gl+216 clear, the value at gl+28 can replace the margin: 1,
		// 2 or 128 give pos plus gl+1788; 4, 8 or 32768 give gl+1760 plus gl+1796 minus pos; any
		// other value keeps the margin computed above.
		if (*(int*)((nint)gl + 216) == 0 && !Font_Is_OpenType((object_font_info_item*)((nint)gl + 1720)))
		{
			code_page = (uint)(*(int*)((nint)gl + 28));
			switch (code_page)
			{
			case 1:
			case 2:
			case 128:
				opposite_margin = pos + *(int*)((nint)gl + 1788);
				break;
			case 4:
			case 8:
			case 32768:
				opposite_margin = *(int*)((nint)gl + 1760) + *(int*)((nint)gl + 1796) - pos;
				break;
			}
		}

		if (moved == true)
		{
			Move_Object_To_Margin(gl, @object, opposite_margin);
		}
	}

	/// <summary>
	/// Builds the integer scale state used by Set_Actual_Space_Scale: power-of-ten multipliers at
	/// gl+2252 and gl+2256, a factor at gl+2248, and the ratio gl+2264 to gl+2260 with common
	/// factors of ten removed. Mode 2 at gl+2244 skips the ratio.
	/// </summary>
	internal static unsafe void Set_Space_To_Scale(Globals_Struct* gl, Font_Object* @object)
	{
		*(int*)((nint)gl + 2252) = 1;
		*(int*)((nint)gl + 2256) = 1;
		uint size = (uint)(*(int*)((nint)gl + 2228));
		// gl+2252 starts at 100 for values at gl+2228 below 10, at 10 below 100, and at 1
		// otherwise.
		if (size < 10)
		{
			*(int*)((nint)gl + 2252) = 100;
		}
		else if (size < 100)
		{
			*(int*)((nint)gl + 2252) = 10;
		}

		// Leaves gl+2256 at ten to the power of the digit count minus three: 12345 gives 123, then
		// 12 and 1 each multiply by ten, giving 100. Values under 1000 leave it at 1.
		size = size / 100;
		while (true)
		{
			size = size / 10;
			if (size < 1)
			{
				break;
			}

			*(int*)((nint)gl + 2256) = *(int*)((nint)gl + 2256) * 10;
		}


		// A value under 100 at gl+2220 moves one decade from gl+2252 to gl+2256.
		if ((uint)(*(int*)((nint)gl + 2220)) < 100)
		{
			*(int*)((nint)gl + 2256) = *(int*)((nint)gl + 2256) * 10;
			if ((uint)(*(int*)((nint)gl + 2252)) > 1)
			{
				*(int*)((nint)gl + 2252) = (int)((uint)(*(int*)((nint)gl + 2252)) / 10);
			}
		}

		if (*(int*)((nint)gl + 2244) != 2)
		{
			*(int*)((nint)gl + 2260) = *(int*)((nint)gl + 2220) * 720;
			if (*(int*)((nint)gl + 2244) == 0)
			{
				uint density;
				int font_info;
				// The integer read from the object uses index 88 for OpenType fonts and 90
				// otherwise.
				if (Font_Is_OpenType((object_font_info_item*)((nint)gl + 1720)))
				{
					font_info = 88;
				}
				else
				{
					font_info = 90;
				}

				uint space_size =
					(uint)(Find_Integer_In_Object(@object, font_info) *
					       *(int*)((nint)gl + 432) *
					       *(int*)((nint)gl + 2256) * *(int*)((nint)gl + 2220));

				density = (uint)(*(int*)((nint)gl + 2252) * 25400 * *(int*)((nint)gl + 2228)) /
				          space_size *
				          (uint)(*(int*)((nint)gl + 2256));
				// Rounds density up to the next 1-2-5 step strictly above it. For 347 the loop
				// leaves digit 3 with factor 100, and 3 falls in the 2 to 4 band, so the factor
				// becomes 500; 7 gives 10 and 100 gives 200. A density of zero keeps factor 1.
				uint factor = 1;

				while (density >= 10)
				{
					density = density / 10;
					factor = factor * 10;
				}

				if (density >= 5)
				{
					factor = factor * 10;
				}
				else if (density >= 2)
				{
					factor = factor * 5;
				}
				else if (density >= 1)
				{
					factor = factor * 2;
				}

				// Moves decades from the factor into gl+2252 while gl+2252 is above 1; since
				// gl+2264 scales with gl+2252 and gl+2260 with the factor, the ratio is unchanged.
				while (((uint)(*(int*)((nint)gl + 2252)) > 1) &&
				       (factor % 10) == 0)
				{
					*(int*)((nint)gl + 2252) = (int)((uint)(*(int*)((nint)gl + 2252)) / 10);
					factor = factor / 10;
				}

				*(int*)((nint)gl + 2248) = (int)factor;
				*(int*)((nint)gl + 2260) = *(int*)((nint)gl + 2260) *
				                           (*(int*)((nint)gl + 2248) * *(int*)((nint)gl + 2256));
				*(int*)((nint)gl + 2264) = *(int*)((nint)gl + 2228) * 127 *
				                           *(int*)((nint)gl + 2252);
			}
			else
			{
				*(int*)((nint)gl + 2264) = *(int*)((nint)gl + 2224) * 127;
			}

			// Removes shared factors of ten, keeping the ratio while making the products in
			// Set_Actual_Space_Scale smaller.
			while (((uint)(*(int*)((nint)gl + 2264)) % 10) == 0 &&
			       ((uint)(*(int*)((nint)gl + 2260)) % 10) == 0)
			{
				*(int*)((nint)gl + 2260) = (int)((uint)(*(int*)((nint)gl + 2260)) / 10);
				*(int*)((nint)gl + 2264) = (int)((uint)(*(int*)((nint)gl + 2264)) / 10);
			}
		}
	}

	/// <summary>
	/// Quantizes a distance onto the grid set by the ratio gl+2264 to gl+2260, working on the
	/// magnitude and restoring the sign afterwards. Mode 2 returns the value unchanged and zero
	/// maps to zero. max_scale at gl+1764 caps the result unless the action is spaceJustify or
	/// falls in the spaceJustifyChar to spaceJustifyScript range.
	/// </summary>
	internal static unsafe int Set_Actual_Space_Scale(Globals_Struct* gl, int value, spaceSizeType action)
	{
		uint result;
		int max_scale = *(int*)((nint)gl + 1764);
		bool negative_value;
		bool allow_overflow = false;

		negative_value = false;
		if (*(int*)((nint)gl + 2244) == 2)
		{
			result = (uint)value;
		}
		else
		{
			if (value == 0)
			{
				result = 0;
			}
			else
			{
				if (value < 0)
				{
					value = -value;
					negative_value = true;
				}

				// At or above max_scale, an action without overflow is clamped straight to
				// max_scale with no conversion.
				if (value >= max_scale)
				{
					allow_overflow = action == spaceSizeType.spaceJustify ||
					                 (action >= spaceSizeType.spaceJustifyChar && action <= spaceSizeType.spaceJustifyScript);
				}

				if (value >= max_scale && !allow_overflow)
				{
					result = (uint)max_scale;
				}
				else
				{
					// Converts to grid units rounded to nearest, then back, truncating in mode 0
					// and rounding in other modes. Example: with gl+2264 = 1 and gl+2260 = 3, the
					// value 7 becomes (7 + 1) / 3 = 2 units, 2 × 3 = 6, and 6 / 1 = 6.
					uint gxrplus =
						(uint)(value * *(int*)((nint)gl + 2264) + (int)((uint)(*(int*)((nint)gl + 2260)) / 2)) /
						(uint)(*(int*)((nint)gl + 2260));
					result = gxrplus * (uint)(*(int*)((nint)gl + 2260));
					if (*(int*)((nint)gl + 2244) != 0)
					{
						result = result + (uint)(*(int*)((nint)gl + 2264)) / 2;
					}

					result = result / (uint)(*(int*)((nint)gl + 2264));

					// neg_value_shift is one grid unit in value terms, rounded. A zero result
					// becomes one unit only for spaceShift; a result above max_scale loses one
					// unit for spaceShift and is clamped to max_scale otherwise.
					if (result == 0 || result > (uint)max_scale && !allow_overflow)
					{
						uint neg_value_shift =
							(uint)(*(int*)((nint)gl + 2260) + (int)((uint)(*(int*)((nint)gl + 2264)) / 2)) /
							(uint)(*(int*)((nint)gl + 2264));
						if (result == 0)
						{
							if (action == spaceSizeType.spaceShift)
							{
								result = neg_value_shift;
							}
						}
						else if (action == spaceSizeType.spaceShift)
						{
							result = result - neg_value_shift;
						}
						else
						{
							result = (uint)max_scale;
						}
					}
				}
			}

			return negative_value ? -(int)result : (int)result;
		}

		return (int)result;
	}

	/// <summary>
	/// Reads the 1-based entry numbered by gl+2276, and the entry before it, from the int array
	/// addressed by gl+1964, both taken relative to gl+1984. It stores them at gl+2480 and gl+2304
	/// and returns their difference; for entry 1 it returns the position itself and leaves gl+2304
	/// and gl+2308 untouched.
	/// </summary>
	internal static unsafe int Get_Real_Space_Shift(Globals_Struct* gl, Font_Object* @object)
	{
		Output_Stack_Item* Old_stack;
		uint code_page;
		int shift;
		int distance;
		int new_left;
		int new_right;
		int right_limit;
		Text_Globals* text = (Text_Globals*)((nint)gl + 12);

		Old_stack = (Output_Stack_Item*)(*(int*)((nint)gl + 1964) + *(int*)((nint)gl + 2276) * 4 - 4);
		*(int*)((nint)gl + 2480) = *(int*)Old_stack - *(int*)((nint)gl + 1984);

		if (*(int*)((nint)gl + 2276) == 1)
		{
			distance = *(int*)((nint)gl + 2480);
		}
		else
		{
			*(int*)((nint)gl + 2304) = *(int*)((nint)Old_stack - 4) - *(int*)((nint)gl + 1984);
			distance = *(int*)((nint)gl + 2480) - *(int*)((nint)gl + 2304);
			// gl+2308 starts as the larger of the position and gl+1764, after which the value at
			// gl+28 may replace it.
			if (*(int*)((nint)gl + 2480) > *(int*)((nint)gl + 1764))
			{
				*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2480);
			}
			else
			{
				*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 1764);
			}

			code_page = (uint)(*(int*)((nint)gl + 28));
			switch (code_page)
			{
			// With value 0, a negative previous position is clamped to zero when gl+60 is clear
			// and both the directionality and kerning checks pass.
			case 0:
				if (*(int*)((nint)gl + 2304) < 0 && *(int*)((nint)gl + 60) == 0 &&
				    Stroke_Directionality(text) > 1 &&
				    Directional_Kerning_Units_In_Effect(text))
				{
					*(int*)((nint)gl + 2304) = 0;
				}
				break;
			case 1:
			case 2:
			case 128:
				// Without ideal metrics the limit falls back to the position itself, even when
				// that is below gl+1764.
				if (!Has_Ideal_Metrics(text, true))
				{
					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2480);
					break;
				}

				// Only a positive shift pushes the position right; a shift of zero or less leaves
				// it at the position.
				shift = *(int*)((nint)gl + 1764) / 2 - (*(int*)((nint)gl + 56) - *(int*)((nint)gl + 1788));
				if (shift > 0)
				{
					new_left = *(int*)((nint)gl + 2480) + shift;
				}
				else
				{
					new_left = *(int*)((nint)gl + 2480);
				}

				*(int*)((nint)gl + 2308) = new_left;
				break;
			case 4:
			case 8:
			case 32768:
				if (!Has_Ideal_Metrics(text, true))
				{
					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2480);
					break;
				}

				// A positive shift here is capped at right_limit, which is gl+1764 plus gl+1796
				// minus gl+40.
				shift = *(int*)((nint)gl + 48) - *(int*)((nint)gl + 1788) - *(int*)((nint)gl + 1764) / 2;
				if (shift > 0)
				{
					right_limit = *(int*)((nint)gl + 1764) + *(int*)((nint)gl + 1796) - *(int*)((nint)gl + 40);
					if (*(int*)((nint)gl + 2480) + shift < right_limit)
					{
						new_right = *(int*)((nint)gl + 2480) + shift;
					}
					else
					{
						new_right = right_limit;
					}
				}
				else
				{
					new_right = *(int*)((nint)gl + 2480);
				}

				*(int*)((nint)gl + 2308) = new_right;
				break;
			}
		}

		return distance;
	}

	/// <summary>
	/// Runs only when VM_Object_Set_Extend_Valid3 holds for the state at gl+2332. It clears gl+2352
	/// and passes gl+1972, gl+2276 minus one and the span gl+2480 minus gl+2304, then either
	/// restores or recomputes the save area at gl+1728 depending on the answer.
	/// </summary>
	internal static unsafe void Get_Real_Space_Scale(Globals_Struct* gl, Font_Object* @object)
	{
		if (VM_Object_Set_Extend_Valid3((Object_Data_Area.State*)((nint)gl + 2332)))
		{
			*(int*)((nint)gl + 2352) = 0;
			if (Determine_Position_Of_Space_Object((Text_Globals*)((nint)gl + 12),
				    (uint)(*(int*)((nint)gl + 1972)),
				    (uint)(*(int*)((nint)gl + 2276) - 1),
				    *(int*)((nint)gl + 2480) - *(int*)((nint)gl + 2304)))
			{
				VM_Object_Set_Restore_Valid((Globals_Struct.CTM_Save*)((nint)gl + 1728));
			}
			else
			{
				Get_Space_Scale_From_Object((Globals_Struct.CTM_Save*)((nint)gl + 1728));
			}
		}
	}

	/// <summary>
	/// Resolves the position against column metrics once per state: calls return gl+2480 unchanged
	/// once the state is adjusted, or when gl+2460 already equals it. Otherwise it fills the limits
	/// at gl+2304, gl+2308 and gl+2312 by spread mode, moves gl+2480 to the first column's start,
	/// and returns the snapped gl+2460 minus gl+2476.
	/// </summary>
	internal static unsafe int Get_Original_Space_Occupancy(Globals_Struct* gl)
	{
		Object_Data_Area.State* state = (Object_Data_Area.State*)((nint)gl + 2332);
		Column_Item* first, last, column;
		Object_Data_Area.Spread_Mode mode;
		int right_limit;
		int edge;
		int extra;
		int excess;
		int start = *(int*)((nint)gl + 2480);
		int result = start;

		if (Space_Adjusted(state))
		{
			return result;
		}

		if (*(int*)((nint)gl + 2460) - start == 0)
		{
			return result;
		}

		// The state is marked before the metrics are fetched, so a failed fetch resets the
		// position and later calls still return early.
		Space_Adjusted(state, true);
		if (!Get_Column_Metrics((Text_Globals*)((nint)gl + 12), (Column_Metrics*)((nint)gl + 2292)))
		{
			Reset_Space_Position(gl);
			return result;
		}

		// Column items are 52 bytes apart: first minus 52 is the column before and first plus 52
		// the next; offset 0 holds the start, and offsets 8 and 12 hold per-column values used
		// below.
		first = (Column_Item*)(*(int*)((nint)gl + 2284));
		last = (Column_Item*)(*(int*)((nint)gl + 2288));

		if (Columns_Distributed())
		{
			mode = Object_Data_Area.Spread_Mode.Distribute;
		}
		else if (Columns_Filled())
		{
			mode = Object_Data_Area.Spread_Mode.Fill;
		}
		else
		{
			mode = Object_Data_Area.Spread_Mode.Normal;
		}

		*(int*)((nint)gl + 2300) = (int)mode;

		if (*(int*)((nint)gl + 2276) == 1)
		{
			*(int*)((nint)gl + 2304) = *(int*)((nint)gl + 2292);
		}
		else
		{
			*(int*)((nint)gl + 2304) = Column_Right_Edge((Column_Item*)((nint)first - 52)) + *(int*)((nint)gl + 2292);
		}

		// The left limit is kept from passing the first column's start.
		if (*(int*)((nint)gl + 2304) > *(int*)first)
		{
			*(int*)((nint)gl + 2304) = *(int*)first;
		}

		if (*(int*)((nint)gl + 1760) > *(int*)((nint)gl + 1952))
		{
			right_limit = *(int*)((nint)gl + 1760);
		}
		else
		{
			right_limit = *(int*)((nint)gl + 1952);
		}

		// A single column always uses Normal spread, with both limits floored at its own start.
		if (first == last)
		{
			*(int*)((nint)gl + 2308) = right_limit - *(int*)((nint)first + 8) - *(int*)((nint)gl + 2292);
			if (*(int*)((nint)gl + 2308) < *(int*)first)
			{
				*(int*)((nint)gl + 2308) = *(int*)first;
			}

			*(int*)((nint)gl + 2312) = *(int*)((nint)gl + 1952) - *(int*)((nint)first + 8) - *(int*)((nint)gl + 2292);
			if (*(int*)((nint)gl + 2312) < *(int*)first)
			{
				*(int*)((nint)gl + 2312) = *(int*)first;
			}

			*(int*)((nint)gl + 2300) = (int)Object_Data_Area.Spread_Mode.Normal;
		}
		else
		{
			switch ((Object_Data_Area.Spread_Mode)(*(int*)((nint)gl + 2300)))
			{
			case Object_Data_Area.Spread_Mode.Normal:
				*(int*)((nint)gl + 2308) = *(int*)((nint)first + 52) - *(int*)((nint)first + 8) - *(int*)((nint)gl + 2292);
				if (*(int*)((nint)gl + 2308) < *(int*)first)
				{
					*(int*)((nint)gl + 2308) = *(int*)first;
				}
				break;
			// Adds offset 12 of each column after first, up to and including last, into gl+2320,
			// and adds the part of each above the gap at gl+2292 into extra. The loop stops only
			// when it reaches last exactly, so last must lie a whole number of 52-byte steps after
			// first. Example: values 50 and 30 with a gap of 40 give gl+2320 = 80 and extra = 10.
			case Object_Data_Area.Spread_Mode.Distribute:
				*(int*)((nint)gl + 2320) = 0;
				extra = 0;
				column = first;
				do
				{
					column = (Column_Item*)((nint)column + 52);
					*(int*)((nint)gl + 2320) += *(int*)((nint)column + 12);
					excess = *(int*)((nint)column + 12) - *(int*)((nint)gl + 2292);
					if (excess > 0)
					{
						extra += excess;
					}
				} while (column != last);

				*(int*)((nint)gl + 2308) = *(int*)first + extra;
				*(int*)((nint)gl + 2312) = *(int*)((nint)gl + 2308);
				break;
			// Fill measures free space from last's right edge plus the gap, up to right_limit for
			// gl+2308 and up to gl+1952 for gl+2312, each clamped at zero.
			case Object_Data_Area.Spread_Mode.Fill:
				edge = Column_Right_Edge(last) + *(int*)((nint)gl + 2292);
				if (right_limit - edge > 0)
				{
					*(int*)((nint)gl + 2320) = right_limit - edge;
				}
				else
				{
					*(int*)((nint)gl + 2320) = 0;
				}

				*(int*)((nint)gl + 2308) = *(int*)first + *(int*)((nint)gl + 2320);
				extra = *(int*)((nint)gl + 1952) - edge;
				if (extra < 0)
				{
					extra = 0;
				}

				*(int*)((nint)gl + 2312) = *(int*)first + extra;
				break;
			}
		}

		*(int*)((nint)gl + 2480) = *(int*)first;
		// The result is taken after gl+2480 moves. The state is marked resolved before the
		// graphics state at gl+2332 is restored, so Get_Column_Space_Position returns the snapped
		// value directly next time.
		result = Snap_Position(gl, *(int*)((nint)gl + 2460) - *(int*)((nint)gl + 2476));
		Space_Resolved(state, true);
		Restore_GS_Object(state);
		return result;
	}

	/// <summary>
	/// Steps a state machine held at gl+2272 to set a column's limits. States 12 and 15 handle a
	/// start edge and 13 and 16 an end edge, while 14 and 17 choose between them from the sign of
	/// the move. States 12 and 13 use the column's own edges; 15 and 16 divide the text width
	/// evenly over the count at gl+1940 with the gap at gl+2292.
	/// </summary>
	internal static unsafe int Get_Column_Space_Position(Globals_Struct* gl)
	{
		Object_Data_Area.State* state = (Object_Data_Area.State*)((nint)gl + 2332);
		Text_Globals* text = (Text_Globals*)((nint)gl + 12);
		Search_Direction direction = Search_Direction.None;
		Column_Item* column;
		int start;
		int delta;
		int origin;
		int snapped;
		int span;
		int limit;
		int excess;
		int result;

		if (Space_Resolved(state))
		{
			return Snap_Position(gl, *(int*)((nint)gl + 2460) - *(int*)((nint)gl + 2476));
		}

		start = *(int*)((nint)gl + 2480);
		result = start;
		if (Space_Adjusted(state))
		{
			return result;
		}

		delta = *(int*)((nint)gl + 2460) - start;
		if (delta == 0)
		{
			return result;
		}

		Space_Adjusted(state, true);
		if (!Get_Column_Metrics(text, (Column_Metrics*)((nint)gl + 2292)))
		{
			Reset_Space_Position(gl);
			return result;
		}

		column = (Column_Item*)(*(int*)((nint)gl + 2284));
		origin = *(int*)((nint)gl + 2476);
		// The loop makes at most three passes. From 14 with a move right it tries 13, and if the
		// snapped start is not below gl+2308 it switches to 12 and stops there; a move left
		// mirrors this through 12 and then 13. Entry in state 12, 13, 15 or 16, or any value
		// outside 12 to 17, takes one pass.
		do
		{
			switch (*(int*)((nint)gl + 2272))
			{
			case 12:
				*(int*)((nint)gl + 2480) = *(int*)column;
				*(int*)((nint)gl + 2308) = Column_Right_Edge(column);
				excess = *(int*)((nint)column + 12) - *(int*)((nint)gl + 2292);
				if (excess < 0)
				{
					excess = 0;
				}

				*(int*)((nint)gl + 2304) = *(int*)column - excess;
				if (direction == Search_Direction.None || direction == Search_Direction.Right)
				{
					direction = Search_Direction.None;
				}
				else
				{
					snapped = Snap_Position(gl, start - *(int*)((nint)gl + 2476));
					if (snapped > *(int*)((nint)gl + 2304))
					{
						direction = Search_Direction.None;
					}
					else
					{
						*(int*)((nint)gl + 2272) = 13;
					}
				}
				break;
			// The origin shifts by the column's offset 8. The limit is the smaller of the next
			// column's start and gl+2432, less the gap, and is kept from falling below gl+2304.
			case 13:
				*(int*)((nint)gl + 2476) = origin - *(int*)((nint)column + 8);
				*(int*)((nint)gl + 2480) = Column_Right_Edge(column);
				*(int*)((nint)gl + 2304) = *(int*)column;
				if (*(int*)((nint)column + 52) < *(int*)((nint)gl + 2432))
				{
					limit = *(int*)((nint)column + 52);
				}
				else
				{
					limit = *(int*)((nint)gl + 2432);
				}

				limit = limit - *(int*)((nint)gl + 2292);
				if (*(int*)((nint)gl + 2304) > limit)
				{
					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2304);
				}
				else
				{
					*(int*)((nint)gl + 2308) = limit;
				}

				if (direction == Search_Direction.None || direction == Search_Direction.Left)
				{
					direction = Search_Direction.None;
				}
				else
				{
					snapped = Snap_Position(gl, start - *(int*)((nint)gl + 2476));
					if (snapped < *(int*)((nint)gl + 2308))
					{
						direction = Search_Direction.None;
					}
					else
					{
						*(int*)((nint)gl + 2272) = 12;
					}
				}
				break;
			case 14:
				if (delta > 0)
				{
					*(int*)((nint)gl + 2272) = 13;
					direction = Search_Direction.Right;
				}
				else
				{
					*(int*)((nint)gl + 2272) = 12;
					direction = Search_Direction.Left;
				}
				break;
			// gl+2440 becomes the free width per gap, (width − gap × count) / (count − 1), clamped
			// at zero. Example: width 1000, count 4, gap 40 and index 2 give gl+2440 = 280,
			// gl+2308 = 2 × 1000 / 4 = 500 and gl+2304 = 840 / 3 + 80 = 360.
			case 15:
				*(int*)((nint)gl + 2432) = Get_Text_Width(text);
				*(int*)((nint)gl + 2436) = *(int*)((nint)gl + 1948);
				span = *(int*)((nint)gl + 2432) - *(int*)((nint)gl + 2292) * *(int*)((nint)gl + 1940);
				*(int*)((nint)gl + 2440) = (int)((uint)span / (uint)(*(int*)((nint)gl + 1940) - 1));
				if (*(int*)((nint)gl + 2440) < 0)
				{
					*(int*)((nint)gl + 2440) = 0;
				}

				*(int*)((nint)gl + 2480) = *(int*)column;
				*(int*)((nint)gl + 2308) = (int)((uint)(*(int*)((nint)gl + 2276) * *(int*)((nint)gl + 2432)) /
				                                 (uint)(*(int*)((nint)gl + 1940)));
				if (*(int*)((nint)gl + 2276) == 1)
				{
					*(int*)((nint)gl + 2304) = *(int*)((nint)gl + 2292);
				}
				else
				{
					span = (*(int*)((nint)gl + 2276) - 1) *
					       (*(int*)((nint)gl + 2432) - *(int*)((nint)gl + 2292) * *(int*)((nint)gl + 1940));
					// A negative span or a zero gap falls back to splitting the width alone.
					if (span < 0 || *(int*)((nint)gl + 2292) == 0)
					{
						*(int*)((nint)gl + 2304) = (int)((uint)((*(int*)((nint)gl + 2276) - 1) * *(int*)((nint)gl + 2432)) /
						                                 (uint)(*(int*)((nint)gl + 1940) - 1));
					}
					else
					{
						*(int*)((nint)gl + 2304) = (int)((uint)span / (uint)(*(int*)((nint)gl + 1940) - 1)) +
						                           *(int*)((nint)gl + 2292) * *(int*)((nint)gl + 2276);
					}
				}

				if (*(int*)((nint)gl + 2304) > *(int*)((nint)gl + 2308))
				{
					*(int*)((nint)gl + 2304) = *(int*)((nint)gl + 2308);
				}

				// When the computed start lies past the column's actual start, it snaps back to
				// that start and gl+2440 is recomputed from the narrower span.
				if (*(int*)((nint)gl + 2304) > *(int*)column)
				{
					span = *(int*)((nint)gl + 2292) + *(int*)column - *(int*)((nint)gl + 2304);
					*(int*)((nint)gl + 2440) = (int)((uint)(*(int*)((nint)gl + 2432) - span * *(int*)((nint)gl + 1940)) /
					                                 (uint)(*(int*)((nint)gl + 1940) - 1));
					if (*(int*)((nint)gl + 2440) < 0)
					{
						*(int*)((nint)gl + 2440) = 0;
					}

					*(int*)((nint)gl + 2304) = *(int*)column;
				}

				if (direction == Search_Direction.None || direction == Search_Direction.Right)
				{
					direction = Search_Direction.None;
				}
				else
				{
					snapped = Snap_Position(gl, start - *(int*)((nint)gl + 2476));
					if (snapped > *(int*)((nint)gl + 2304))
					{
						direction = Search_Direction.None;
					}
					else
					{
						*(int*)((nint)gl + 2272) = 16;
					}
				}
				break;
			// The start is the index's share of the width. The end is the width minus the gap for
			// index count − 1, and index × (gl+2440 + gap) otherwise. The end is clamped between
			// that start and the width, and raised to the column's right edge if it falls short.
			// With the numbers above, index 1 gives a start of 250 and an end of 320.
			case 16:
				*(int*)((nint)gl + 2432) = Get_Text_Width(text);
				*(int*)((nint)gl + 2436) = *(int*)((nint)gl + 1948);
				span = *(int*)((nint)gl + 2432) - *(int*)((nint)gl + 2292) * *(int*)((nint)gl + 1940);
				*(int*)((nint)gl + 2440) = (int)((uint)span / (uint)(*(int*)((nint)gl + 1940) - 1));
				if (*(int*)((nint)gl + 2440) < 0)
				{
					*(int*)((nint)gl + 2440) = 0;
				}

				*(int*)((nint)gl + 2476) = origin - *(int*)((nint)column + 8);
				*(int*)((nint)gl + 2480) = Column_Right_Edge(column);
				*(int*)((nint)gl + 2304) = (int)((uint)(*(int*)((nint)gl + 2276) * *(int*)((nint)gl + 2432)) /
				                                 (uint)(*(int*)((nint)gl + 1940)));
				if (*(int*)((nint)gl + 2276) == *(int*)((nint)gl + 1940) - 1)
				{
					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2432) - *(int*)((nint)gl + 2292);
				}
				else
				{
					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2276) *
					                           (*(int*)((nint)gl + 2440) + *(int*)((nint)gl + 2292));
				}

				if (*(int*)((nint)gl + 2308) > *(int*)((nint)gl + 2432))
				{
					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2432);
				}

				if (*(int*)((nint)gl + 2308) < *(int*)((nint)gl + 2304))
				{
					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2304);
				}

				if (*(int*)((nint)gl + 2308) < *(int*)((nint)gl + 2480))
				{
					span = *(int*)((nint)gl + 2292) + *(int*)((nint)gl + 2304) - *(int*)column;
					*(int*)((nint)gl + 2440) = (int)((uint)(*(int*)((nint)gl + 2432) - span * *(int*)((nint)gl + 1940)) /
					                                 (uint)(*(int*)((nint)gl + 1940) - 1));
					if (*(int*)((nint)gl + 2440) < 0)
					{
						*(int*)((nint)gl + 2440) = 0;
					}

					*(int*)((nint)gl + 2308) = *(int*)((nint)gl + 2480);
				}

				if (direction == Search_Direction.None || direction == Search_Direction.Left)
				{
					direction = Search_Direction.None;
				}
				else
				{
					snapped = Snap_Position(gl, start - *(int*)((nint)gl + 2476));
					if (snapped < *(int*)((nint)gl + 2308))
					{
						direction = Search_Direction.None;
					}
					else
					{
						*(int*)((nint)gl + 2272) = 15;
					}
				}
				break;
			case 17:
				if (delta > 0)
				{
					*(int*)((nint)gl + 2272) = 16;
					direction = Search_Direction.Right;
				}
				else
				{
					*(int*)((nint)gl + 2272) = 15;
					direction = Search_Direction.Left;
				}
				break;
			}
		} while (direction != Search_Direction.None);

		result = Snap_Position(gl, *(int*)((nint)gl + 2460) - *(int*)((nint)gl + 2476));
		Space_Resolved(state, true);
		Restore_GS_Object(state);
		return result;
	}

	/// <summary>
	/// Runs Get_Column_Space_Position only for its effect on gl+2272, discarding the returned
	/// position. It then calls Place_Column_Object_Start for state 15 and Place_Column_Object_End
	/// for state 16; any other state places nothing.
	/// </summary>
	internal static unsafe void Apply_Column_Position(Globals_Struct* gl, Object_Desc_Item* @object)
	{
		Get_Column_Space_Position(gl);
		int alignment = *(int*)((nint)gl + 2272);
		switch (alignment)
		{
		case 15:
			Place_Column_Object_Start(gl, @object);
			break;
		case 16:
			Place_Column_Object_End(gl, @object);
			break;
		}
	}
}
