/*
 * Reads, sets and clears bits in 32-bit flag words that sit inside unmanaged structures, reached
 * through pointer arithmetic at fixed byte offsets, and derives a few counts and positions from
 * neighbouring integer fields. Most methods are one-line accessors. The ak-level wrappers forward
 * to the flag word at byte 8 of an ak record, and the ai helpers use SetFlags and the two-argument
 * Parsing_hasFlags to swap bits within a group. XmlInitEncodingNs fills three 12-byte ak records
 * inside a ᝨ block and marks them through those wrappers; ParseBase_reset2 calls it only while bit
 * 8 of its option word is set. Apart from relativeBase, no pointer argument is checked for null,
 * so callers must pass valid memory.
 */
using System;

unsafe partial class Module1
{
    /// <summary>
    /// Overwrites the whole option word with 2, dropping every other bit; ResetOpt below writes 6
    /// the same way.
    /// </summary>
    internal static void Init(aj* opt)
    {
        *(int*)opt = 2;
    }

    internal static void ResetOpt(aj* opt)
    {
        *(int*)opt = 6;
    }

    /// <summary>
    /// Zeroes the word and returns the same pointer so the call can be chained, as
    /// init_XML_ParsingStatus does.
    /// </summary>
    internal static aj* init_XML_Char(aj* dest)
    {
        *(int*)dest = 0;
        return dest;
    }

    /// <summary>
    /// Compares the two 32-bit words for equality as whole values, not bit by bit.
    /// </summary>
    internal static bool XML_ErrorString(aj* code, uint* x2)
    {
        var result = *(int*)code == *(int*)x2;
        return result;
    }

    /// <summary>
    /// In this flag word, bit 1 is only tested here, bit 2 is set by InProlog and cleared by
    /// PrologComplete, bit 4 is cleared by NotStandalone, and bit 8 is set or cleared by the two
    /// content helpers.
    /// </summary>
    internal static bool State_documentEntity(ak.ᜀ* state)
    {
        var result = (*(int*)state & 1) != 0;
        return result;
    }

    internal static void InProlog(ak.ᜀ* state)
    {
        *(int*)state = *(int*)state | 2;
    }

    /// <summary>
    /// ANDing with -3 is ANDing with ~2, so only bit 2 is cleared and all other bits stay.
    /// </summary>
    internal static void PrologComplete(ak.ᜀ* state)
    {
        *(int*)state = *(int*)state & -3;
    }

    internal static void NotStandalone(ak.ᜀ* state)
    {
        *(int*)state = *(int*)state & -5;
    }

    internal static bool State_standalone(ak.ᜀ* state)
    {
        var result = (*(int*)state & 4) != 0;
        return result;
    }

    internal static void NotInContentCharData(ak.ᜀ* state)
    {
        *(int*)state = *(int*)state | 8;
    }

    internal static void InContentCharData(ak.ᜀ* state)
    {
        *(int*)state = *(int*)state & -9;
    }

    internal static bool State_inContentCharData(ak.ᜀ* state)
    {
        var result = (*(int*)state & 8) != 0;
        return result;
    }

    /// <summary>
    /// ORs in 6, setting bits 2 and 4 together; State_markupSuspended is true only while both stay
    /// set, so PrologComplete or NotStandalone alone makes it false again.
    /// </summary>
    internal static void ResetMarkupSuspended(ak.ᜀ* state)
    {
        *(int*)state = *(int*)state | 6;
    }

    internal static bool State_markupSuspended(ak.ᜀ* state)
    {
        var result = State_hasFlag(state, 6u);
        return result;
    }

    /// <summary>
    /// True only when every bit of flag is set; a flag of 0 always gives true.
    /// </summary>
    internal static bool State_hasFlag(ak.ᜀ* state, uint flag)
    {
        var result = (*(int*)state & (int)flag) == (int)flag;
        return result;
    }

    /// <summary>
    /// Each ak wrapper below forwards to the flag word at byte 8 of the record; bytes 0 and 4 hold
    /// the tag and position that XmlInitEncodingNs writes.
    /// </summary>
    internal static bool Parser_unsetDtd(ak* state)
    {
        var result = State_documentEntity((ak.ᜀ*)((nint)state + 8));
        return result;
    }

    internal static void XmlSetDtd(ak* state)
    {
        InProlog((ak.ᜀ*)((nint)state + 8));
    }

    internal static void Standalone(ak* state)
    {
        PrologComplete((ak.ᜀ*)((nint)state + 8));
    }

    internal static void ExternalEntities(ak* state)
    {
        NotStandalone((ak.ᜀ*)((nint)state + 8));
    }

    internal static bool Parser_isParamEntity(ak* state)
    {
        var result = State_standalone((ak.ᜀ*)((nint)state + 8));
        return result;
    }

    internal static void GetParseContext(ak* state)
    {
        NotInContentCharData((ak.ᜀ*)((nint)state + 8));
    }

    internal static void XmlResetParser(ak* state)
    {
        InContentCharData((ak.ᜀ*)((nint)state + 8));
    }

    /// <summary>
    /// Negated test: true while bit 8 is clear, which is the state XmlResetParser leaves.
    /// </summary>
    internal static bool Parser_nativeImpl(ak* state)
    {
        var result = !State_inContentCharData((ak.ᜀ*)((nint)state + 8));
        return result;
    }

    internal static void Suspended(ak* state)
    {
        ResetMarkupSuspended((ak.ᜀ*)((nint)state + 8));
    }

    internal static bool Parser_uses(ak* state)
    {
        var result = State_markupSuspended((ak.ᜀ*)((nint)state + 8));
        return result;
    }

    /// <summary>
    /// These three methods write the word at byte 12 of a ᝮ: 2 here, SetDefault's value next, then
    /// 6 in AttlistDecl_got.
    /// </summary>
    internal static void Params_got(ᝮ* @params)
    {
        Init((aj*)((nint)@params + 12));
    }

    internal static void ElementDecl_got(ᝮ* @params)
    {
        SetDefault((aj*)((nint)@params + 12));
    }

    internal static void AttlistDecl_got(ᝮ* @params)
    {
        ResetOpt((aj*)((nint)@params + 12));
    }

    /// <summary>
    /// MarshalAs U1 makes the bool cross interop as one byte; enable sets bit 2, disable clears
    /// only bit 2.
    /// </summary>
    internal static void Stat_set(ᝢ.ᜀ* opt, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool enable)
    {
        if (enable)
        {
            *(int*)opt = *(int*)opt | 2;
        }
        else
        {
            *(int*)opt = *(int*)opt & -3;
        }
    }

    internal static bool Stat_get(ᝢ.ᜀ* opt)
    {
        var result = (*(int*)opt & 2) != 0;
        return result;
    }

    /// <summary>
    /// Clearing bit 8 makes ParseBase_reset2 return early on every later call until something sets
    /// the bit again.
    /// </summary>
    internal static void Parse_disableReparse(ᝢ.ᜀ* opt)
    {
        *(int*)opt = *(int*)opt & -9;
    }

    internal static bool Parse_reparse(ᝢ.ᜀ* opt)
    {
        var result = (*(int*)opt & 8) != 0;
        return result;
    }

    /// <summary>
    /// XmlInitEncodingNs reads this bit 65536 from the word at parser+1724 to choose between its
    /// two branches.
    /// </summary>
    internal static bool XmlParse_without(ᝨ.ᜀ* parser)
    {
        var result = (*(int*)parser & 65536) != 0;
        return result;
    }

    internal static void ElementDeclCleared(ᝨ.ᜁ* workingStuff)
    {
        *(int*)workingStuff = *(int*)workingStuff | 2;
    }

    /// <summary>
    /// The three records lie 12 bytes apart at 2069, 2081 and 2093; each holds a tag at +0, a
    /// position at +4 and a flag word at +8.
    /// </summary>
    internal static ak* XmlParse_currState(ᝨ* parser)
    {
        var result = (ak*)((nint)parser + 2069);
        return result;
    }

    internal static ak* XmlParse_init(ᝨ* parser)
    {
        var result = (ak*)((nint)parser + 2081);
        return result;
    }

    internal static ak* XmlParse_parse(ᝨ* parser)
    {
        var result = (ak*)((nint)parser + 2093);
        return result;
    }

    /// <summary>
    /// Keeps only the low 8 bits: 511 becomes 255 and 256 becomes 0.
    /// </summary>
    internal static uint Uint(af a)
    {
        var result = (uint)(int)a & 255u;
        return result;
    }

    /// <summary>
    /// For each of the three records, sets the tag and position from base positions at +2045 and
    /// +2053 and offsets at +532, +540 and +536, then updates the flag word; the sign of each
    /// offset and which base is used depend on bit 65536.
    /// </summary>
    internal static void XmlInitEncodingNs(ᝨ* parser)
    {
        // With the bit set, tags are 256/257/258 and currState counts back from +2053; for example
        // 2053=200 and 532=10 give 190.
        if (XmlParse_without((ᝨ.ᜀ*)((nint)parser + 1724)))
        {
            *(int*)XmlParse_currState(parser) = 256;
            *(int*)XmlParse_init(parser) = 257;
            *(int*)XmlParse_parse(parser) = 258;
            // When the offset field equals 32768, no offset is applied and bit 8 is set through
            // GetParseContext; otherwise the offset is applied and bit 8 is cleared, so bit 8
            // records which case happened.
            if (*(int*)((nint)parser + 532) == 32768)
            {
                *(int*)((nint)XmlParse_currState(parser) + 4) = *(int*)((nint)parser + 2053);
                GetParseContext(XmlParse_currState(parser));
            }
            else
            {
                *(int*)((nint)XmlParse_currState(parser) + 4) = *(int*)((nint)parser + 2053) - *(int*)((nint)parser + 532);
                XmlResetParser(XmlParse_currState(parser));
            }

            // The parse record is positioned from currState's finished position, and +2129 then
            // gets parse minus currState (185-190 = -5 with 540=5), so currState must be filled
            // first.
            if (*(int*)((nint)parser + 540) == 32768)
            {
                *(int*)((nint)XmlParse_parse(parser) + 4) = *(int*)((nint)XmlParse_currState(parser) + 4);
                GetParseContext(XmlParse_parse(parser));
            }
            else
            {
                *(int*)((nint)XmlParse_parse(parser) + 4) = *(int*)((nint)XmlParse_currState(parser) + 4) - *(int*)((nint)parser + 540);
                XmlResetParser(XmlParse_parse(parser));
            }

            *(int*)((nint)parser + 2129) = *(int*)((nint)XmlParse_parse(parser) + 4) - *(int*)((nint)XmlParse_currState(parser) + 4);
            // This branch takes the init base from +2045 (the other uses +2053): 2045=100 and
            // 536=20 give 120.
            if (*(int*)((nint)parser + 536) == 32768)
            {
                *(int*)((nint)XmlParse_init(parser) + 4) = *(int*)((nint)parser + 2045);
                GetParseContext(XmlParse_init(parser));
            }
            else
            {
                *(int*)((nint)XmlParse_init(parser) + 4) = *(int*)((nint)parser + 2045) + *(int*)((nint)parser + 536);
                XmlResetParser(XmlParse_init(parser));
            }

            // When the count at +2199 is nonzero, a 16-bit value goes to byte 1 of the last 3-byte
            // entry of the table at +2157 (count 2 writes at +2161); Math.Max turns negatives into
            // 0: 200-120-1 = 79.
            if (*(int*)((nint)parser + 2199) != 0)
            {
                *(short*)((nint)parser + 2157 + (*(int*)((nint)parser + 2199) - 1) * 3 + 1) = (short)Math.Max(0, *(int*)((nint)parser + 2053) - *(int*)((nint)XmlParse_init(parser) + 4) - 1);
            }
        }
        else
        {
            *(int*)XmlParse_currState(parser) = 0;
            *(int*)XmlParse_init(parser) = 1;
            *(int*)XmlParse_parse(parser) = 2;
            // Without the bit, tags are 0/1/2 and positions count forward from +2045: 2045=100 and
            // 532=10 give currState 110, 540=5 gives parse 115, and +2129 gets 5.
            if (*(int*)((nint)parser + 532) == 32768)
            {
                *(int*)((nint)XmlParse_currState(parser) + 4) = *(int*)((nint)parser + 2045);
                GetParseContext(XmlParse_currState(parser));
            }
            else
            {
                *(int*)((nint)XmlParse_currState(parser) + 4) = *(int*)((nint)parser + 532) + *(int*)((nint)parser + 2045);
                XmlResetParser(XmlParse_currState(parser));
            }

            if (*(int*)((nint)parser + 540) == 32768)
            {
                *(int*)((nint)XmlParse_parse(parser) + 4) = *(int*)((nint)XmlParse_currState(parser) + 4);
                GetParseContext(XmlParse_parse(parser));
            }
            else
            {
                *(int*)((nint)XmlParse_parse(parser) + 4) = *(int*)((nint)XmlParse_currState(parser) + 4) + *(int*)((nint)parser + 540);
                XmlResetParser(XmlParse_parse(parser));
            }

            *(int*)((nint)parser + 2129) = *(int*)((nint)XmlParse_parse(parser) + 4) - *(int*)((nint)XmlParse_currState(parser) + 4);
            // The init record counts back from +2053 here: 2053=200 and 536=20 give 180.
            if (*(int*)((nint)parser + 536) == 32768)
            {
                *(int*)((nint)XmlParse_init(parser) + 4) = *(int*)((nint)parser + 2053);
                GetParseContext(XmlParse_init(parser));
            }
            else
            {
                *(int*)((nint)XmlParse_init(parser) + 4) = *(int*)((nint)parser + 2053) - *(int*)((nint)parser + 536);
                XmlResetParser(XmlParse_init(parser));
            }

            // Same table write, measured from the +2045 base instead: 180-100-1 = 79.
            if (*(int*)((nint)parser + 2199) != 0)
            {
                *(short*)((nint)parser + 2157 + (*(int*)((nint)parser + 2199) - 1) * 3 + 1) = (short)Math.Max(0, *(int*)((nint)XmlParse_init(parser) + 4) - *(int*)((nint)parser + 2045) - 1);
            }
        }

        // Only a record whose flag word already has bit 1 gets bits 2 and 4 through Suspended; a
        // record without bit 1 keeps its flags.
        if (Parser_unsetDtd(XmlParse_currState(parser)))
        {
            Suspended(XmlParse_currState(parser));
        }

        if (Parser_unsetDtd(XmlParse_parse(parser)))
        {
            Suspended(XmlParse_parse(parser));
        }

        if (Parser_unsetDtd(XmlParse_init(parser)))
        {
            Suspended(XmlParse_init(parser));
        }
    }

    /// <summary>
    /// Runs its work once per setting of bit 8 in the option word at +2203 and does nothing when
    /// that bit is clear.
    /// </summary>
    internal static void ParseBase_reset2(ᝨ* parser, ᜃ* relativeBase)
    {
        if (!Parse_reparse((ᝢ.ᜀ*)((nint)parser + 2203)))
        {
            return;
        }

        // The bit is cleared before the work, so a nested or repeated call during the steps below
        // returns at once.
        Parse_disableReparse((ᝢ.ᜀ*)((nint)parser + 2203));
        // XML_ProcessingInstruction_erase runs before the records are rebuilt by
        // XmlInitEncodingNs.
        XML_ProcessingInstruction_erase(parser);
        XmlInitEncodingNs(parser);
        // The follow-up step runs only when bit 2 of the same option word is clear.
        if (!Stat_get((ᝢ.ᜀ*)((nint)parser + 2203)))
        {
            // A non-null relativeBase goes to Stack_put; with null, bit 2 of the word at +1728 is
            // set instead.
            if (relativeBase != null)
            {
                Stack_put(parser, relativeBase, 0);
            }
            else
            {
                ElementDeclCleared((ᝨ.ᜁ*)((nint)parser + 1728));
            }
        }
    }

    /// <summary>
    /// Zeroes the int at byte 12 and hands back clientData so it can be used inline.
    /// </summary>
    internal static ᝮ* init_XML_ParsingStatus(ᝮ* clientData)
    {
        init_XML_Char((aj*)((nint)clientData + 12));
        return clientData;
    }

    internal static bool Processing_params(ᜌ* channel)
    {
        var result = (*(int*)channel & 256) != 0;
        return result;
    }

    /// <summary>
    /// Masks bits 16777216 and 256 and is true when exactly one of them is set; both set (16777472)
    /// or neither gives false.
    /// </summary>
    internal static bool Channel_hasData(ᜌ* channel)
    {
        int result;
        int a = *(int*)channel & 16777472;
        switch (a)
        {
        case 16777216:
            result = 1;
            break;
        case 256:
            result = 1;
            break;
        default:
            result = 0;
            break;
        }

        return result != 0;
    }

    /// <summary>
    /// Zeroes a fixed 156 bytes, so the ᜎ must span at least that much; init_XML_Char does the same
    /// thing.
    /// </summary>
    internal static void free_XML_Char(ᜎ* me)
    {
        memset((void*)me, 0, 156u);
    }

    internal static void init_XML_Char(ᜎ* me)
    {
        free_XML_Char(me);
    }

    /// <summary>
    /// Stores the value at +424; the three-argument XmlParser_addAttribute called in
    /// Parser_elementType is a different overload.
    /// </summary>
    internal static void XmlParser_addAttribute(ᜑ* parser, uint useXmlnsAttOffsetInStringPool)
    {
        *(int*)((nint)parser + 424) = (int)useXmlnsAttOffsetInStringPool;
    }

    internal static bool Parser_defaultStringPool(ᜑ* parser)
    {
        var result = UintptrTyped_addressOf(parser, (uint)(*(int*)((nint)parser + 452)));
        return result;
    }

    internal static bool Parser_elementType(ᜑ* parser, int* type)
    {
        var result = XmlParser_addAttribute(parser, (uint)(*(int*)((nint)parser + 424)), type);
        return result;
    }

    /// <summary>
    /// Chooses the field at +436 when fromDtd is true, otherwise +452, and passes it to
    /// Parser_poolAllocSafe.
    /// </summary>
    internal static bool XmlParser_addAtt(ᜑ* parser, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool fromDtd)
    {
        uint b;
        if (fromDtd)
        {
            b = (uint)(*(int*)((nint)parser + 436));
        }
        else
        {
            b = (uint)(*(int*)((nint)parser + 452));
        }

        var result = Parser_poolAllocSafe(parser, b);
        return result;
    }

    /// <summary>
    /// Subtracts +484 and +492 from +476 (1000-100-50 = 850); xmlencode does the same with 472, 480
    /// and 488, and both can go negative.
    /// </summary>
    internal static int XmlParser_mimetype(ᜑ* parser)
    {
        var result = *(int*)((nint)parser + 476) - *(int*)((nint)parser + 484) - *(int*)((nint)parser + 492);
        return result;
    }

    internal static int xmlencode(ᜑ* parser)
    {
        var result = *(int*)((nint)parser + 472) - *(int*)((nint)parser + 480) - *(int*)((nint)parser + 488);
        return result;
    }

    /// <summary>
    /// Returns 567 when Init_processing on the word at +12 is true, else 0; ExpatSize adds the same
    /// 567 to its divisor.
    /// </summary>
    internal static int XmlParser_startName2(ᜑ* parser)
    {
        int result;
        if (Init_processing((ᜑ.ᜀ*)((nint)parser + 12)))
        {
            result = 567;
        }
        else
        {
            result = 0;
        }

        return result;
    }

    /// <summary>
    /// Tests exact equality, not a bit, so a value of 3072 makes both ParserMemory_fork and
    /// ParserState_reenter false.
    /// </summary>
    internal static bool ParserMemory_fork(ᜑ* parser)
    {
        int result;
        if (*(int*)((nint)parser + 496) == 2048)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static bool ParserState_reenter(ᜑ* parser)
    {
        int result;
        if (*(int*)((nint)parser + 496) == 1024)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// Unsigned division plus one, so the result is at least 1: with 508=100, 484=20 and 492=13 the
    /// divisor is 700, and 1400 gives 3; a negative param1 becomes a large unsigned value.
    /// </summary>
    internal static uint ExpatSize(ᜑ* parser, int param1)
    {
        var result = (uint)param1 / (uint)(*(int*)((nint)parser + 508) + *(int*)((nint)parser + 484) + *(int*)((nint)parser + 492) + 567) + 1u;
        return result;
    }

    internal static bool ParserState_fromParent(ᜑ* parser, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool fromDtd)
    {
        var result = ParserState_check(parser, (uint)(*(int*)((nint)parser + 452)), fromDtd);
        return result;
    }

    internal static bool ParserState_process(ᜑ* parser, int param1)
    {
        var result = ParserState_checkSize(parser, param1, (uint)(*(int*)((nint)parser + 452)));
        return result;
    }

    /// <summary>
    /// Recomputes +424 from ExpatSize of +56 only when +4 is below 1400 unsigned, +48 is nonzero,
    /// Parser_reportComments passes and +508 is nonzero; it returns true only if the stored value
    /// changed, so recomputing the same number gives false.
    /// </summary>
    internal static bool Map_openRoot(ᜑ* parser)
    {
        bool result;
        uint a = (uint)(*(int*)((nint)parser + 424));
        if ((uint)(*(int*)((nint)parser + 4)) < 1400u && *(int*)((nint)parser + 48) != 0 && Parser_reportComments(parser) && *(int*)((nint)parser + 508) != 0)
        {
            XmlParser_addAttribute(parser, ExpatSize(parser, *(int*)((nint)parser + 56)));
        }

        int b;
        if (*(int*)((nint)parser + 424) != (int)a)
        {
            b = 1;
        }
        else
        {
            b = 0;
        }

        result = b != 0;
        return result;
    }

    /// <summary>
    /// Same as Map_openRoot but gated on +204 and sized from +212.
    /// </summary>
    internal static bool Map_openChild(ᜑ* parser)
    {
        bool result;
        uint a = (uint)(*(int*)((nint)parser + 424));
        if ((uint)(*(int*)((nint)parser + 4)) < 1400u && *(int*)((nint)parser + 204) != 0 && Parser_reportComments(parser) && *(int*)((nint)parser + 508) != 0)
        {
            XmlParser_addAttribute(parser, ExpatSize(parser, *(int*)((nint)parser + 212)));
        }

        int b;
        if (*(int*)((nint)parser + 424) != (int)a)
        {
            b = 1;
        }
        else
        {
            b = 0;
        }

        result = b != 0;
        return result;
    }

    /// <summary>
    /// Increments in place and returns the new value: 4 becomes 5.
    /// </summary>
    internal static ag ZTag_next(ag* M)
    {
        *(int*)M = *(int*)M + 1;
        ag result = (ag)(*(int*)M);
        return result;
    }

    /// <summary>
    /// The ai word uses bit 1 here, 2 for finished, 4 for initialized and 8 for parsing.
    /// </summary>
    internal static bool Parsing_suspended(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 1) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static bool Parsing_finished(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 2) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static bool Parsing_initialized(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 4) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static bool Parsing_parsing(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 8) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// Sets bit 32, the bit that Parsing_startTagLevelIsZero tests.
    /// </summary>
    internal static void Parsing_startTagLevelIsOne(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing | 32;
    }

    internal static bool Parsing_startTagLevelIsZero(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 32) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static bool Parsing_canSuspend(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 64) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static void Parsing_sawXmlDecl(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing | 128;
    }

    internal static void Parsing_setDoctypeOpen(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing | 256;
    }

    internal static bool Parsing_doctypeOpen(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 256) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static void Parsing_setDoctypeSysIdOpen(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing | 1024;
    }

    internal static bool Parsing_doctypeSysIdOpen(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 1024) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static bool XmlParse_hashTable(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 16384) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// Tests bit 131072, the same bit that XmlParse_setParamSubstances sets and
    /// XmlParse_paramSubstances reads.
    /// </summary>
    internal static bool XmlParse_v32Tag(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 131072) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static void Parsing_handledDoctypeClose(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing | 65536;
    }

    internal static void XmlParse_setParamSubstances(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing | 131072;
    }

    internal static bool XmlParse_paramSubstances(ai* parsing)
    {
        int result;
        if ((*(int*)parsing & 131072) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// 14 is 2|4|8, the bits that Parsing_finished, Parsing_initialized and Parsing_parsing test.
    /// </summary>
    internal static void ResetParsingAsClosing(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing | 14;
    }

    internal static bool Parsing_inFinalBufferSet(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 14u);
        return result;
    }

    /// <summary>
    /// Clears bits 65536 and 131072 together.
    /// </summary>
    internal static void ResetParsingAsReadXve(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing & -196609;
    }

    internal static bool Parsing_hasFlags(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 196608u);
        return result;
    }

    /// <summary>
    /// True only when both 65536 and 131072 are set; SetParsingIsSuspended and
    /// ResetParsingIsSuspended each leave exactly one, so this is false after either.
    /// </summary>
    internal static bool Suspending(ai* parsing)
    {
        var result = Parsing_hasFlags(parsing, 196608u);
        return result;
    }

    /// <summary>
    /// Clears bits 1024 and 32, the group that SetParsingDoctypeToBeClosed switches.
    /// </summary>
    internal static void ResetParsingDoctypeAsOpen(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing & -1057;
    }

    internal static bool XmlDeinit_stateInXmlDecl(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 1056u);
        return result;
    }

    internal static bool Parsing_extBufferSizeCalculationSet(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 16640u);
        return result;
    }

    /// <summary>
    /// Clears bits 16384, 256 and 128, the group switched by the three SetFlags callers further
    /// down.
    /// </summary>
    internal static void ResetParsingDoctypeAsStarted(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing & -16769;
    }

    internal static bool Parsing_inDoctype(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 16768u);
        return result;
    }

    /// <summary>
    /// Needs all three bits of 16768; each SetFlags caller for that group leaves just one, so this
    /// is false after any of them.
    /// </summary>
    internal static bool XmlResumeParser_intermediateDataIsPending(ai* parsing)
    {
        var result = Parsing_hasFlags(parsing, 16768u);
        return result;
    }

    /// <summary>
    /// ANDing with 262143 keeps bits below 2^18 and clears all higher bits.
    /// </summary>
    internal static void SetParsingNonFillingInternalBuff(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing & 262143;
    }

    internal static bool SetParsingInExternalDoctype(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 213376u);
        return result;
    }

    internal static bool SetParsingInReparseDeferralEnabledInInternalDoctype(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 79u);
        return result;
    }

    /// <summary>
    /// Keeps only bits 32, 128, 256, 1024, 16384, 65536 and 131072, which sum to 214432, and clears
    /// all others, including bits 1 through 8.
    /// </summary>
    internal static void SetParsingBlockedWithExternalDoctypeInReadXve(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing & 214432;
    }

    /// <summary>
    /// -656 is ~655, so bits 1, 2, 4, 8, 128 and 512 are cleared.
    /// </summary>
    internal static void ResetParsingFromExtBufferFlagAndAllDoctypeFlags(ai* parsing)
    {
        *(int*)parsing = *(int*)parsing & -656;
    }

    internal static bool ParsingAtUndefinedDoctypeSndIdChar(ai* parsing)
    {
        var result = Parsing_checkFlags(parsing, 16640u);
        return result;
    }

    /// <summary>
    /// Clears both bits of 196608, then sets 65536: a word of 131072|8 becomes 65544.
    /// </summary>
    internal static void SetParsingIsSuspended(ai* parsing)
    {
        SetFlags(parsing, 196608u, 65536u);
    }

    internal static void ResetParsingIsSuspended(ai* parsing)
    {
        SetFlags(parsing, 196608u, 131072u);
    }

    internal static void SetParsingDoctypeToBeClosed(ai* parsing)
    {
        SetFlags(parsing, 1056u, 32u);
    }

    internal static void ResetParsingDoctypeToBeClosed(ai* parsing)
    {
        SetFlags(parsing, 1056u, 1024u);
    }

    internal static void ResetParsingDoctypeAsClosing(ai* parsing)
    {
        SetFlags(parsing, 16768u, 128u);
    }

    internal static void ResetParsingDoctypeAsEntityProcessed(ai* parsing)
    {
        SetFlags(parsing, 16768u, 256u);
    }

    internal static void SetParsingExtBufferFilled(ai* parsing)
    {
        SetFlags(parsing, 16768u, 16384u);
    }

    /// <summary>
    /// The second check runs only when bit 1024 is set.
    /// </summary>
    internal static bool NotInDoctypeOutside(ai* parsing)
    {
        int result;
        if (Parsing_doctypeSysIdOpen(parsing) && ParsingAtUndefinedDoctypeSndIdChar(parsing))
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// Needs both 65536 and 512, which sum to 66048.
    /// </summary>
    internal static bool XmlDeinit_notToResumeWithV(ai* parsing)
    {
        var result = Parsing_hasFlags(parsing, 66048u);
        return result;
    }

    /// <summary>
    /// Clears every bit and returns the pointer for chaining.
    /// </summary>
    internal static ai* ResetParsingToNonDoctype(ai* parsing)
    {
        *(int*)parsing = 0;
        return parsing;
    }

    /// <summary>
    /// Copies the whole word from the source, not just some bits.
    /// </summary>
    internal static ai* PartiallyResetFlagsAndFirstChar(ai* parsing, ai* from)
    {
        *(int*)parsing = *(int*)from;
        ai* result = parsing;
        return result;
    }

    internal static ai* GoReferenceState(ai* parsing, uint* state)
    {
        *(int*)parsing = *(int*)state;
        ai* result = parsing;
        return result;
    }

    internal static ai* SetParsingFlags(ai* parsing, ai* flags)
    {
        *(int*)parsing = *(int*)parsing | *(int*)flags;
        ai* result = parsing;
        return result;
    }

    /// <summary>
    /// Returns the bits set in both words, 0 when they share none.
    /// </summary>
    internal static uint AllSet(ai* parsing, ai* flags)
    {
        uint result = (uint)(*(int*)parsing & *(int*)flags);
        return result;
    }

    internal static uint AlreadySet(ai* parsing, uint* flags)
    {
        uint result = (uint)(*(int*)parsing & *(int*)flags);
        return result;
    }

    /// <summary>
    /// XOR returns the bits that differ, so the result is 0 exactly when TestParsingAsFinished
    /// would be true.
    /// </summary>
    internal static uint TestParsingFlags(ai* parsing, ai* flags)
    {
        uint result = (uint)(*(int*)parsing ^ *(int*)flags);
        return result;
    }

    internal static bool TestParsingAsFinished(ai* parsing, ai* flags)
    {
        int result;
        if (*(int*)parsing == *(int*)flags)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static bool XmlParse_hasFlags(ai* parsing, uint* flags)
    {
        int result;
        if (*(int*)parsing == *(int*)flags)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// The exact negation of XmlParse_hasFlags, comparing whole words.
    /// </summary>
    internal static bool NotSetParsingAsFinalBuffer(ai* parsing, uint* flags)
    {
        int result;
        if (*(int*)parsing != *(int*)flags)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// Reinterprets the int as uint, so a word with bit 31 set comes back as a large value.
    /// </summary>
    internal static uint Parsing_flags(ai* parsing)
    {
        uint result = (uint)(*(int*)parsing);
        return result;
    }

    internal static bool Parsing_hasFlags(ai* parsing, uint flags)
    {
        int result;
        if ((*(int*)parsing & (int)flags) == (int)flags)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    /// <summary>
    /// Because &amp; binds tighter than |, the testFlags bits are cleared first and then flags is
    /// ORed in; any bits in flags outside testFlags are also set.
    /// </summary>
    internal static void SetFlags(ai* parsing, uint testFlags, uint flags)
    {
        *(int*)parsing = *(int*)parsing & ~(int)testFlags | (int)flags;
    }

    internal static aj* SetInt(aj* me, uint v)
    {
        *(int*)me = (int)v;
        return me;
    }

    /// <summary>
    /// Assigns *flag to the word and does not test anything, then returns state.
    /// </summary>
    internal static ak.ᜀ* AllHasAnyFlag(ak.ᜀ* state, uint* flag)
    {
        *(int*)state = *(int*)flag;
        ak.ᜀ* result = state;
        return result;
    }

    /// <summary>
    /// True sets bit 1 and false clears only bit 1.
    /// </summary>
    internal static void xxx_mark(al.ᜀ* multiVesion, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool val)
    {
        if (val)
        {
            *(int*)multiVesion = *(int*)multiVesion | 1;
        }
        else
        {
            *(int*)multiVesion = *(int*)multiVesion & -2;
        }
    }

    /// <summary>
    /// Clears bit 4, which xxx_called4 tests; xxx_unmark56 sets bits 2 and 4 again.
    /// </summary>
    internal static void xxx_unmark4(al.ᜀ* multiVesion)
    {
        *(int*)multiVesion = *(int*)multiVesion & -5;
    }

    internal static bool xxx_called4(al.ᜀ* multiVesion)
    {
        int result;
        if ((*(int*)multiVesion & 4) != 0)
        {
            result = 1;
        }
        else
        {
            result = 0;
        }

        return result != 0;
    }

    internal static void xxx_unmark56(al.ᜀ* multiVesion)
    {
        *(int*)multiVesion = *(int*)multiVesion | 6;
    }
}
