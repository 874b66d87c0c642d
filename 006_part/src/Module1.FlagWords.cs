/*
 * Reads and writes bit flags packed into the first 32-bit word of several unmanaged structs,
 * always through raw pointers. Most methods touch that word in one of four ways: setting or
 * clearing a single bit, testing one bit, testing a mask (some helpers need all of its bits set,
 * others need any one of them), and replacing a group of bits by clearing a mask and then ORing in
 * a value. A few helpers on d store two 16-bit halves at fixed offsets and copy them out. Two
 * helpers release a value held in a holder and then zero it. Each update is a plain read followed
 * by a write, so callers that share a word must keep their updates in order themselves.
 */
using System;

partial class Module1
{
    /// <summary>
    /// Sets bit 12 (4096) and leaves the other bits alone. That bit lies inside the 8064 mask that
    /// jl clears, so a later jl undoes it.
    /// </summary>
    internal static unsafe void jj(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 4096;
    }

    /// <summary>
    /// Clears only bit 12, the bit that jj sets.
    /// </summary>
    internal static unsafe void jk(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~4096;
    }

    /// <summary>
    /// Passes the mask 768, which is bits 8 and 9, to the ᜀ overload that takes ᜱ.ᜁ*. jm sets bit 8
    /// and jo sets bit 9, so either one lands inside this mask.
    /// </summary>
    internal static unsafe bool oa(ᜱ.ᜁ* self)
    {
        bool result = ᜀ(self, 768U);

        return result;
    }

    /// <summary>
    /// Passes the mask 8064, which is bits 7 through 12. These are the same bits jl clears, so
    /// right after jl every bit under this mask is zero.
    /// </summary>
    internal static unsafe bool ob(ᜱ.ᜁ* self)
    {
        bool result = ᜀ(self, 8064U);

        return result;
    }

    /// <summary>
    /// Zeroes the whole word and returns the same pointer so the call can be chained. Afterwards
    /// every tester on this type (oc through oh) returns false.
    /// </summary>
    internal static unsafe ᜱ.ᜁ* mk(ᜱ.ᜁ* self)
    {
        *(int*)self = 0;

        return self;
    }

    /// <summary>
    /// Forwards to the four-argument overload with 0U put in front, keeping the order first, then
    /// second.
    /// </summary>
    internal static unsafe uint ᜀ(ᜱ* self, int first, int second)
    {
        uint result = ᜀ(self, 0U, first, second);

        return result;
    }

    /// <summary>
    /// Passes the one value as both first and second, so ᜀ(self, 7) ends in ᜀ(self, 0U, 7, 7).
    /// </summary>
    internal static unsafe uint ᜀ(ᜱ* self, int value)
    {
        uint result = ᜀ(self, value, value);

        return result;
    }

    /// <summary>
    /// mz always runs first. ju runs only when bit 0 of options is set, so options 1 or 3 run both,
    /// while 0 or 2 run mz alone; the other option bits are ignored here. The returned pointer is
    /// the same address, cast to void*.
    /// </summary>
    internal static unsafe void* nh(ᜱ* self, uint options)
    {
        mz(self);

        if (((options & 1) != 0))
        {
            ju(self);
        }

        void* result = (void*)self;

        return result;
    }

    /// <summary>
    /// Tests bit 0 of the ᜊ word. In this code that bit changes only through the whole-word write
    /// ᜀ(ᜊ*, uint).
    /// </summary>
    internal static unsafe bool ᜀ(ᜊ* self)
    {
        int flag;

        if (((*(int*)self & 1) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets or clears bit 1, the bit that ᜁ(ᜊ*) reads, and leaves every other bit unchanged.
    /// </summary>
    internal static unsafe void ᜀ(ᜊ* self, bool enabled)
    {
        if (enabled)
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current | 2;
        }
        else
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current & ~2;
        }
    }

    internal static unsafe bool ᜁ(ᜊ* self)
    {
        int flag;

        if (((*(int*)self & 2) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Tests bit 2. Like bit 0, it changes here only through the whole-word write.
    /// </summary>
    internal static unsafe bool ᜂ(ᜊ* self)
    {
        int flag;

        if (((*(int*)self & 4) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Overwrites all 32 bits with value reinterpreted as int, so a value above int.MaxValue keeps
    /// its bit pattern. Returns self for chaining.
    /// </summary>
    internal static unsafe ᜊ* ᜀ(ᜊ* self, uint value)
    {
        *(int*)self = (int)value;

        return self;
    }

    /// <summary>
    /// Passes the mask 16777472, which is bits 8 and 24 (256 plus 16777216), to the mask-replace
    /// overload: both bits are cleared, then value is ORed in. These same two constants are the
    /// only inputs that ᜄ(uint) maps to nonzero results.
    /// </summary>
    internal static unsafe void ᜀ(ᜌ* self, uint value)
    {
        ᜀ(self, 16777472U, value);
    }

    internal static unsafe ᜌ* op(ᜌ* self, uint value)
    {
        *(int*)self = (int)value;

        return self;
    }

    /// <summary>
    /// Copies the other word over this one bit for bit and returns self.
    /// </summary>
    internal static unsafe ᜌ* ᜀ(ᜌ* self, ᜌ* other)
    {
        *(int*)self = *(int*)other;
        ᜌ* result = self;

        return result;
    }

    /// <summary>
    /// Copies a raw uint into the word and keeps its bit pattern.
    /// </summary>
    internal static unsafe ᜌ* ᜀ(ᜌ* self, uint* other)
    {
        *(int*)self = *(int*)other;
        ᜌ* result = self;

        return result;
    }

    /// <summary>
    /// Returns true when the two words differ in at least one bit.
    /// </summary>
    internal static unsafe bool oq(ᜌ* self, ᜌ* other)
    {
        int flag;

        if ((*(int*)self != *(int*)other))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// First clears the mask bits, then ORs in bits. Any bits outside the mask are ORed in as well.
    /// Example: word 0x101 with mask 0x100 and bits 0 becomes 0x001.
    /// </summary>
    internal static unsafe void ᜀ(ᜌ* self, uint mask, uint bits)
    {
        *(int*)self = (*(int*)self & ~(int)mask | (int)bits);
    }

    /// <summary>
    /// Reorders the arguments before forwarding: ᜩ comes first, then second, then pointer, then
    /// first.
    /// </summary>
    internal static unsafe void* ᜀ(void* pointer, uint first, uint second)
    {
        void* result = ᜀ(ᜩ, second, pointer, first);

        return result;
    }

    /// <summary>
    /// Reads the first four bytes of the holder as an int. Only if that int is nonzero is it passed
    /// to ᜀ(int), after which those four bytes are set to zero. A second call therefore sees zero
    /// and does nothing, and a holder that is already zero triggers no call at all.
    /// </summary>
    internal static unsafe void ᜀ(ᜩ** holder)
    {
        if ((*(int*)holder != 0))
        {
            ᜀ(*(int*)holder);

            int* target = (int*)holder;
            *target = 0;
        }
    }

    /// <summary>
    /// Follows the same release-then-zero pattern for a ᜃ** holder.
    /// </summary>
    internal static unsafe void ᜀ(ᜃ** holder)
    {
        if ((*(int*)holder != 0))
        {
            ᜀ(*(int*)holder);

            int* target = (int*)holder;
            *target = 0;
        }
    }

    /// <summary>
    /// Sets bit 0 of the ᜑ.ᜀ word. ᜂ(ᜑ.ᜀ*) reads this bit and lg clears it.
    /// </summary>
    internal static unsafe void le(ᜑ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 1;
    }

    internal static unsafe void lg(ᜑ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~1;
    }

    internal static unsafe bool ᜂ(ᜑ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 1) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Clears bit 5 only. Nothing in this code sets that bit on its own.
    /// </summary>
    internal static unsafe void ot(ᜑ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~32;
    }

    /// <summary>
    /// Reads bit 0 of the ᜑ.ᜀ word that sits 12 bytes into ᜑ.
    /// </summary>
    internal static unsafe bool lh(ᜑ* self)
    {
        bool result = ᜂ((ᜑ.ᜀ*)((nint)self + 12));

        return result;
    }

    /// <summary>
    /// Enabling sets bit 0 at offset 12 only when the first 32-bit word of ᜑ is nonzero; if that
    /// word is zero, the bit silently keeps its old value. Disabling clears the bit with no
    /// condition.
    /// </summary>
    internal static unsafe void ᜀ(ᜑ* self, bool enabled)
    {
        if (enabled)
        {
            if ((*(int*)self != 0))
            {
                le((ᜑ.ᜀ*)((nint)self + 12));
            }
        }
        else
        {
            lg((ᜑ.ᜀ*)((nint)self + 12));
        }
    }

    /// <summary>
    /// Calls both ᜄ and ᜃ every time, in that order, even when ᜄ has already returned true. The
    /// result is the logical OR of the two.
    /// </summary>
    internal static unsafe bool ᜂ(a* self)
    {
        bool state = ᜄ(self);

        if (ᜃ(self))
        {
            state = true;
        }

        bool result = state;

        return result;
    }

    /// <summary>
    /// Splits value into two 16-bit halves and stores each one zero-extended into an int: the low
    /// half at offset 1272 and the high half at offset 1276. Example: 0x00300040 stores 64 and 48;
    /// -1 stores 65535 in both.
    /// </summary>
    internal static unsafe void ᜀ(d* self, int value)
    {
        *(int*)((nint)self + 1272) = (ushort)((uint)value & 65535U);
        *(int*)((nint)self + 1276) = (ushort)(((uint)value >> 16) & 65535U);
    }

    /// <summary>
    /// Forwards 389 to ᜀ(d*, uint) with no condition.
    /// </summary>
    internal static unsafe void ᜈ(d* self)
    {
        ᜀ(self, 389U);
    }

    /// <summary>
    /// When ᜂ on the a at offset 1308 returns true, sets the byte at 1487 to 1 and then makes the
    /// same ᜀ(self, 389U) call that ᜈ makes. Otherwise nothing changes.
    /// </summary>
    internal static unsafe void ᜉ(d* self)
    {
        if (ᜂ((a*)((nint)self + 1308)))
        {
            sbyte* marker = (sbyte*)((nint)self + 1487);
            *marker = 1;
            ᜀ(self, 389U);
        }
    }

    /// <summary>
    /// Runs ᜇ(self) first, so the values read from offsets 1272 and 1276 are the ones present after
    /// it returns. Bounds offsets 0 and 4 get 0, and offsets 8 and 12 get the two stored halves;
    /// for example, 64 and 48 after ᜀ(self, 0x00300040).
    /// </summary>
    internal static unsafe void ᜁ(d* self, ᜄ* bounds)
    {
        ᜇ(self);

        int* top = (int*)((nint)bounds + 4);
        *top = 0;

        int* left = (int*)bounds;
        *left = 0;

        int* right = (int*)((nint)bounds + 8);
        *right = *(int*)((nint)self + 1272);

        int* bottom = (int*)((nint)bounds + 12);
        *bottom = *(int*)((nint)self + 1276);
    }

    /// <summary>
    /// Passes the int at offset 4 of d, then two zeros, then value.
    /// </summary>
    internal static unsafe void ᜀ(d* self, uint value)
    {
        ᜀ(*(int*)((nint)self + 4), 0, 0, value);
    }

    /// <summary>
    /// Passes 0, the int at offset 4, other, and 1U, in that order.
    /// </summary>
    internal static unsafe void ᜀ(d* self, ᜟ* other)
    {
        ᜀ(0, *(int*)((nint)self + 4), other, 1U);
    }

    internal static unsafe void ᜊ(d* self)
    {
        ᜃ(*(int*)((nint)self + 4));
    }

    /// <summary>
    /// Returns value + 20; for example, 5 gives 25. The arithmetic is uint, so inputs above
    /// uint.MaxValue - 20 wrap around to small results.
    /// </summary>
    internal static uint ᜃ(uint value)
    {
        uint result = value + 21 - 1;

        return result;
    }

    /// <summary>
    /// Maps exactly two inputs: 16777216 (bit 24) gives 40 and 256 (bit 8) gives 41. Every other
    /// input returns 0, including 16777472, where both bits are set.
    /// </summary>
    internal static uint ᜄ(uint value)
    {
        uint result;

        if ((value == 16777216))
        {
            result = 40;
        }
        else
        {
            if ((value == 256))
            {
                result = 41;
            }
            else
            {
                result = 0;
            }
        }

        return result;
    }

    /// <summary>
    /// Returns value + 24; for example, 5 gives 29. Large inputs wrap around the same way as in
    /// ᜃ(uint).
    /// </summary>
    internal static uint ᜅ(uint value)
    {
        uint result = value + 25 - 1;

        return result;
    }

    /// <summary>
    /// Sets bit 1, which ᜁ(ᜮ*) reads and which pd also writes through ne.
    /// </summary>
    internal static unsafe void lm(ᜮ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 2;
    }

    internal static unsafe bool ᜁ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 2) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 2, which ᜂ(ᜮ*) reads. pa and pb also rewrite this bit.
    /// </summary>
    internal static unsafe void ox(ᜮ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 4;
    }

    internal static unsafe bool ᜂ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 4) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Tests bit 3 (8). This code has no single-bit setter for it; pc sets it through ne.
    /// </summary>
    internal static unsafe bool ᜃ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 8) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 4. No tester here reads this bit alone; it takes part only in the 1328 mask checked
    /// by ᜍ.
    /// </summary>
    internal static unsafe void oy(ᜮ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 16;
    }

    /// <summary>
    /// Tests bit 5 (32), which pf sets.
    /// </summary>
    internal static unsafe bool ᜄ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 32) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool ᜅ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 64) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 7, which ᜆ reads. pj sets the same bit through ne.
    /// </summary>
    internal static unsafe void oz(ᜮ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 128;
    }

    internal static unsafe bool ᜆ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 128) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Tests bit 8, which pg sets; ᜈ and ᜉ below test bits 9 and 10, set by pk and ph.
    /// </summary>
    internal static unsafe bool ᜇ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 256) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool ᜈ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 512) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool ᜉ(ᜮ* self)
    {
        int flag;

        if (((*(int*)self & 1024) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Returns true only when bits 0 and 2 (mask 5) are both set, because ᜁ(ᜮ*, uint) requires
    /// every bit of the mask.
    /// </summary>
    internal static unsafe bool ᜊ(ᜮ* self)
    {
        bool result = ᜀ(self, 5U);

        return result;
    }

    /// <summary>
    /// Returns true only when bits 1 and 3 (mask 10) are both set.
    /// </summary>
    internal static unsafe bool ᜋ(ᜮ* self)
    {
        bool result = ᜀ(self, 10U);

        return result;
    }

    /// <summary>
    /// Mask 1312 is bits 5, 8 and 10, and all three must be set.
    /// </summary>
    internal static unsafe bool ᜌ(ᜮ* self)
    {
        bool result = ᜀ(self, 1312U);

        return result;
    }

    /// <summary>
    /// Mask 1328 adds bit 4 to the mask that ᜌ checks, so all four bits must be set.
    /// </summary>
    internal static unsafe bool ᜍ(ᜮ* self)
    {
        bool result = ᜀ(self, 1328U);

        return result;
    }

    /// <summary>
    /// Mask 704 is bits 6, 7 and 9, and all three must be set.
    /// </summary>
    internal static unsafe bool ᜎ(ᜮ* self)
    {
        bool result = ᜀ(self, 704U);

        return result;
    }

    /// <summary>
    /// pa through pk each pick one value inside a bit group: ne clears the group mask, then sets
    /// one bit. Here a word of 4 becomes 1.
    /// </summary>
    internal static unsafe void pa(ᜮ* self)
    {
        ne(self, 5U, 1U);
    }

    /// <summary>
    /// Keeps only bit 2 within the 5 group; for example, a word of 5 becomes 4.
    /// </summary>
    internal static unsafe void pb(ᜮ* self)
    {
        ne(self, 5U, 4U);
    }

    /// <summary>
    /// Within the 10 group, pc keeps bit 3 and pd keeps bit 1.
    /// </summary>
    internal static unsafe void pc(ᜮ* self)
    {
        ne(self, 10U, 8U);
    }

    internal static unsafe void pd(ᜮ* self)
    {
        ne(self, 10U, 2U);
    }

    /// <summary>
    /// pe through ph share the 1328 group (bits 4, 5, 8 and 10), and each one leaves exactly one of
    /// those bits set.
    /// </summary>
    internal static unsafe void pe(ᜮ* self)
    {
        ne(self, 1328U, 16U);
    }

    internal static unsafe void pf(ᜮ* self)
    {
        ne(self, 1328U, 32U);
    }

    internal static unsafe void pg(ᜮ* self)
    {
        ne(self, 1328U, 256U);
    }

    internal static unsafe void ph(ᜮ* self)
    {
        ne(self, 1328U, 1024U);
    }

    /// <summary>
    /// pi, pj and pk share the 704 group and pick bit 6, 7 or 9.
    /// </summary>
    internal static unsafe void pi(ᜮ* self)
    {
        ne(self, 704U, 64U);
    }

    internal static unsafe void pj(ᜮ* self)
    {
        ne(self, 704U, 128U);
    }

    internal static unsafe void pk(ᜮ* self)
    {
        ne(self, 704U, 512U);
    }

    /// <summary>
    /// Copies the other word and returns self for chaining.
    /// </summary>
    internal static unsafe ᜮ* lo(ᜮ* self, ᜮ* other)
    {
        *(int*)self = *(int*)other;
        ᜮ* result = self;

        return result;
    }

    internal static unsafe ᜮ* ᜀ(ᜮ* self, uint* other)
    {
        *(int*)self = *(int*)other;
        ᜮ* result = self;

        return result;
    }

    /// <summary>
    /// Returns the bitwise AND of the two words. A nonzero result means they share at least one set
    /// bit.
    /// </summary>
    internal static unsafe uint pl(ᜮ* self, uint* other)
    {
        uint result = (uint)(*(int*)self & *(int*)other);

        return result;
    }

    /// <summary>
    /// Returns the XOR of the two words, so zero means they are identical and each set bit marks a
    /// position where they differ.
    /// </summary>
    internal static unsafe uint lp(ᜮ* self, ᜮ* other)
    {
        uint result = (uint)(*(int*)self ^ *(int*)other);

        return result;
    }

    /// <summary>
    /// Returns true only when all 32 bits match.
    /// </summary>
    internal static unsafe bool pm(ᜮ* self, uint* other)
    {
        int flag;

        if ((*(int*)self == *(int*)other))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// This method and the uint* overload after it return the negation of word equality.
    /// </summary>
    internal static unsafe bool lq(ᜮ* self, ᜮ* other)
    {
        int flag;

        if ((*(int*)self != *(int*)other))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool ᜁ(ᜮ* self, uint* other)
    {
        int flag;

        if ((*(int*)self != *(int*)other))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Returns the word reinterpreted as uint, keeping the bit pattern.
    /// </summary>
    internal static unsafe uint ln(ᜮ* self)
    {
        uint result = (uint)(*(int*)self);

        return result;
    }

    /// <summary>
    /// All-bits test: returns true only when every bit of the mask is set. A mask of 0 is always
    /// true.
    /// </summary>
    internal static unsafe bool ᜁ(ᜮ* self, uint mask)
    {
        int flag;

        if (((*(int*)self & (int)mask) == (int)mask))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Example: word 0x2C with mask 10 and bits 2 gives 0x2C &amp; ~0xA = 0x24, then ORing in 2
    /// gives 0x26. Bits passed outside the mask still end up set.
    /// </summary>
    internal static unsafe void ne(ᜮ* self, uint mask, uint bits)
    {
        *(int*)self = (*(int*)self & ~(int)mask | (int)bits);
    }

    /// <summary>
    /// Sets or clears bit 1 of the ᜰ.ᜀ word.
    /// </summary>
    internal static unsafe void ᜀ(ᜰ.ᜀ* self, bool enabled)
    {
        if (enabled)
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current | 2;
        }
        else
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current & ~2;
        }
    }

    internal static unsafe bool nu(ᜰ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 4) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool nv(ᜰ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 8) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets or clears bit 5 and leaves the other bits unchanged.
    /// </summary>
    internal static unsafe void ᜁ(ᜰ.ᜀ* self, bool enabled)
    {
        if (enabled)
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current | 32;
        }
        else
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current & ~32;
        }
    }

    /// <summary>
    /// Returns true only when bits 0 and 3 are both set (mask 9). nx returns exactly the same
    /// result.
    /// </summary>
    internal static unsafe bool nw(ᜰ.ᜀ* self)
    {
        bool result = lw(self, 9U);

        return result;
    }

    internal static unsafe bool nx(ᜰ.ᜀ* self)
    {
        bool result = nw(self);

        return result;
    }

    /// <summary>
    /// Returns the bitwise AND of the two ᜰ.ᜀ words as a uint.
    /// </summary>
    internal static unsafe uint lv(ᜰ.ᜀ* self, ᜰ.ᜀ* other)
    {
        uint result = (uint)(*(int*)self & *(int*)other);

        return result;
    }

    internal static unsafe bool ᜀ(ᜰ.ᜀ* self, uint* other)
    {
        int flag;

        if ((*(int*)self == *(int*)other))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Uses the same all-bits rule as ᜁ(ᜮ*, uint).
    /// </summary>
    internal static unsafe bool lw(ᜰ.ᜀ* self, uint mask)
    {
        int flag;

        if (((*(int*)self & (int)mask) == (int)mask))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 0 of the ᜰ.ᜁ word. ᜄ clears it and ly reads it.
    /// </summary>
    internal static unsafe void ᜃ(ᜰ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 1;
    }

    internal static unsafe void ᜄ(ᜰ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~1;
    }

    internal static unsafe bool ly(ᜰ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 1) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Assigns rather than ORs, so the word becomes exactly 2. Bits 0 and 2 are cleared, so
    /// afterwards ly and ny return false and lz returns true.
    /// </summary>
    internal static unsafe void ᜅ(ᜰ.ᜁ* self)
    {
        int* target = (int*)self;
        *target = 2;
    }

    internal static unsafe bool lz(ᜰ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 2) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Clears only bit 2, the bit that ny reads.
    /// </summary>
    internal static unsafe void ᜆ(ᜰ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~4;
    }

    internal static unsafe bool ny(ᜰ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 4) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Assigns 6, which leaves only bits 1 and 2 set and clears bit 0.
    /// </summary>
    internal static unsafe void ᜇ(ᜰ.ᜁ* self)
    {
        int* target = (int*)self;
        *target = 6;
    }

    /// <summary>
    /// Returns true if bit 0 or bit 1 is set, using md's any-bit rule. After ᜅ or ᜇ it returns true
    /// through bit 1.
    /// </summary>
    internal static unsafe bool pn(ᜰ.ᜁ* self)
    {
        bool result = md(self, 3U);

        return result;
    }

    /// <summary>
    /// Returns true if any of bits 0 through 2 is set. For example, a word of 4 gives true, and
    /// after ᜆ it gives false.
    /// </summary>
    internal static unsafe bool po(ᜰ.ᜁ* self)
    {
        bool result = md(self, 7U);

        return result;
    }

    internal static unsafe bool ᜁ(ᜰ.ᜁ* self, uint* other)
    {
        int flag;

        if ((*(int*)self != *(int*)other))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Any-bit test: returns true when at least one mask bit is set, so a mask of 0 always gives
    /// false. lw, by contrast, needs every bit of its mask.
    /// </summary>
    internal static unsafe bool md(ᜰ.ᜁ* self, uint mask)
    {
        int flag;

        if (((*(int*)self & (int)mask) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Clears bit 0 of the ᜱ.ᜀ word, which pp reads. This code has no setter for that bit alone; ᜑ
    /// clears it too.
    /// </summary>
    internal static unsafe void ᜃ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~1;
    }

    internal static unsafe bool pp(ᜱ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 1) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 1. ᜅ clears it, and both pv and ᜑ depend on it.
    /// </summary>
    internal static unsafe void ᜄ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 2;
    }

    internal static unsafe void ᜅ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~2;
    }

    /// <summary>
    /// Sets bit 2. In this code only ᜐ clears it.
    /// </summary>
    internal static unsafe void ᜆ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 4;
    }

    /// <summary>
    /// Sets or clears bit 4. ᜇ sets the same bit unconditionally, and ᜎ and ᜐ clear it as part of
    /// wider masks.
    /// </summary>
    internal static unsafe void ᜀ(ᜱ.ᜀ* self, bool enabled)
    {
        if (enabled)
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current | 16;
        }
        else
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current & ~16;
        }
    }

    internal static unsafe void ᜇ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 16;
    }

    internal static unsafe bool pq(ᜱ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 16) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 5, which pr reads. ᜉ, ᜎ and ᜐ clear it.
    /// </summary>
    internal static unsafe void ᜈ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 32;
    }

    internal static unsafe void ᜉ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~32;
    }

    internal static unsafe bool pr(ᜱ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 32) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 6, which ps reads. Only ᜏ clears it.
    /// </summary>
    internal static unsafe void ᜊ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 64;
    }

    internal static unsafe bool ps(ᜱ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 64) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets bit 7, which pt reads. ᜌ clears it, and so does ᜏ.
    /// </summary>
    internal static unsafe void ᜋ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 128;
    }

    internal static unsafe void ᜌ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~128;
    }

    internal static unsafe bool pt(ᜱ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 128) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Sets or clears bit 9. ᜍ clears it the same way as passing false.
    /// </summary>
    internal static unsafe void ᜁ(ᜱ.ᜀ* self, bool enabled)
    {
        if (enabled)
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current | 512;
        }
        else
        {
            int* target = (int*)self;
            int current = *(int*)self;
            *target = current & ~512;
        }
    }

    internal static unsafe void ᜍ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~512;
    }

    internal static unsafe bool pu(ᜱ.ᜀ* self)
    {
        int flag;

        if (((*(int*)self & 512) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Applies the any-bit test to mask 2, so it returns true exactly when bit 1 is set.
    /// </summary>
    internal static unsafe bool pv(ᜱ.ᜀ* self)
    {
        bool result = ᜀ(self, 2U);

        return result;
    }

    /// <summary>
    /// Clears bits 4 and 5 together (48).
    /// </summary>
    internal static unsafe void ᜎ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~48;
    }

    /// <summary>
    /// Clears bits 6 and 7 together (192).
    /// </summary>
    internal static unsafe void ᜏ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~192;
    }

    /// <summary>
    /// Clears bits 2, 4 and 5 together (52 = 4 + 16 + 32).
    /// </summary>
    internal static unsafe void ᜐ(ᜱ.ᜀ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current & ~52;
    }

    /// <summary>
    /// Clears bits 0 and 1 through pw.
    /// </summary>
    internal static unsafe void ᜑ(ᜱ.ᜀ* self)
    {
        pw(self, 3U);
    }

    /// <summary>
    /// Returns true when any bit of the mask is set in the ᜱ.ᜀ word.
    /// </summary>
    internal static unsafe bool ᜀ(ᜱ.ᜀ* self, uint mask)
    {
        int flag;

        if (((*(int*)self & (int)mask) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Clears the mask bits only. Unlike ne, there is no OR step afterwards.
    /// </summary>
    internal static unsafe void pw(ᜱ.ᜀ* self, uint mask)
    {
        *(int*)self = (*(int*)self & ~(int)mask);
    }

    /// <summary>
    /// oc through oh test bits 0, 1, 2, 4, 5 and 6 of the ᜱ.ᜁ word. jn sets the first three at
    /// once.
    /// </summary>
    internal static unsafe bool oc(ᜱ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 1) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool od(ᜱ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 2) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool oe(ᜱ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 4) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool of(ᜱ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 16) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool og(ᜱ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 32) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    internal static unsafe bool oh(ᜱ.ᜁ* self)
    {
        int flag;

        if (((*(int*)self & 64) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        bool result = (flag != 0);

        return result;
    }

    /// <summary>
    /// Clears bits 7 through 12 in a single write, which includes bit 12 from jj and bits 8 and 9
    /// from jm and jo.
    /// </summary>
    internal static unsafe void jl(ᜱ.ᜁ* self)
    {
        *(int*)self = (*(int*)self & ~8064);
    }

    /// <summary>
    /// ORs in 432, which is bits 4, 5, 7 and 8. Afterwards of and og both return true.
    /// </summary>
    internal static unsafe void jm(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 432;
    }

    /// <summary>
    /// ORs in bits 0, 1 and 2, so oc, od and oe all return true afterwards.
    /// </summary>
    internal static unsafe void jn(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 7;
    }

    /// <summary>
    /// Sets bit 9, which falls inside the masks that oa and ob pass.
    /// </summary>
    internal static unsafe void jo(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 512;
    }

    /// <summary>
    /// Sets bit 6, the bit that oh reads.
    /// </summary>
    internal static unsafe void jp(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 64;
    }

    /// <summary>
    /// Sets bits 10, 11 and 12 (7168).
    /// </summary>
    internal static unsafe void ᜟ(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 7168;
    }

    /// <summary>
    /// ORs in 16383, which is bits 0 through 13. This covers every bit that the other setters on
    /// this type touch; bits 14 and above stay as they were.
    /// </summary>
    internal static unsafe void ᜠ(ᜱ.ᜁ* self)
    {
        int* target = (int*)self;
        int current = *(int*)self;
        *target = current | 16383;
    }

    /// <summary>
    /// Stores value as a raw bit pattern and returns self.
    /// </summary>
    internal static unsafe ᜱ.ᜁ* mu(ᜱ.ᜁ* self, uint value)
    {
        *(int*)self = (int)value;

        return self;
    }

    /// <summary>
    /// Copies the other word and returns self for chaining.
    /// </summary>
    internal static unsafe ᜱ.ᜁ* mq(ᜱ.ᜁ* self, ᜱ.ᜁ* other)
    {
        *(int*)self = *(int*)other;
        ᜱ.ᜁ* result = self;

        return result;
    }

    /// <summary>
    /// Returns the bitwise AND of the two words as a uint.
    /// </summary>
    internal static unsafe uint mr(ᜱ.ᜁ* self, ᜱ.ᜁ* other)
    {
        uint result = (uint)(*(int*)self & *(int*)other);

        return result;
    }
}
