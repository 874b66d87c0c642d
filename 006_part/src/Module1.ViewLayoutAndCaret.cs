using System;
using System.Runtime.InteropServices;


internal partial class Module1
{
    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool UpdateViewSize(ᝨ* Aself)
    {
        uint align;
        int w, h;
        w = 0;
        h = 0;
        bool Result = false;
        // Only the alignments listed in the cases set w and h. Any other value leaves both at 0
        // and writes only the first fields of ui and xh.
        align = (uint)(*(int*)((nint)Aself + 28));

        switch (align)
        {
            case 1u:
            case 2u:
            case 128u:
                *(int*)((nint)ui(Aself) + 4) = *(int*)((nint)Aself + 40);
                // For example, field 40 = 300 and field 496 = 20 give w = 280. h is w clamped at
                // 0, while w itself may stay negative. With 1772 = 500 and 504 = 10, the second
                // field of xh becomes 510 - 280 = 230.
                w = *(int*)((nint)Aself + 40) - *(int*)((nint)Aself + 496);
                if (w > 0)
                {
                    h = w;
                }
                else
                {
                    h = 0;
                }
                *(int*)((nint)xh(Aself) + 4) = *(int*)((nint)Aself + 1772) + *(int*)((nint)Aself + 504) - h;
                break;

            case 4u:
            case 8u:
            case 32768u:
                *(int*)((nint)xh(Aself) + 4) = *(int*)((nint)Aself + 40);
                // For example, 1772 = 500, 504 = 10 and 40 = 300 give h = 210. w is h capped at
                // field 1772, so w = 210 and ui's second field is 210 + field 496.
                h = *(int*)((nint)Aself + 1772) + *(int*)((nint)Aself + 504) - *(int*)((nint)Aself + 40);
                if (h < *(int*)((nint)Aself + 1772))
                {
                    w = h;
                }
                else
                {
                    w = *(int*)((nint)Aself + 1772);
                }
                *(int*)((nint)ui(Aself) + 4) = w + *(int*)((nint)Aself + 496);
                break;
        }

        // Reports true only when either stored first field actually changed. The second fields are
        // written unconditionally above.
        if (*(int*)ui(Aself) != w || *(int*)xh(Aself) != h)
        {
            *(int*)ui(Aself) = w;
            *(int*)xh(Aself) = h;
            Result = true;
        }

        return Result;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool TextChanged(ᝨ* Aself, int Alength)
    {
        bool Result = uw((ᜑ*)((nint)Aself + 12), Alength);
        if (Result)
        {
            UpdateViewSize(Aself);
        }
        else
        {
            // When uw fails, the view size is left untouched and only the member at 1728 is acted
            // on.
            ᜏ((ᝨ.ᜁ*)((nint)Aself + 1728));
        }
        return Result;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool CalculateLinePositions(ᝨ* Aself)
    {
        int lwidth, prnwidth;
        bool Result = false;
        // Nothing is recalculated unless jl holds, and the result is then false.
        if (jl((ai*)((nint)Aself + 1720)))
        {
            lwidth = *(int*)((nint)Aself + 1748);
            if (ᜀ((ai*)((nint)Aself + 1720)))
            {
                *(int*)((nint)tx(Aself) + 4) = *(int*)((nint)Aself + 112);
                *(int*)((nint)ud(Aself) + 4) = *(int*)((nint)Aself + 120);
                // For example, lwidth 600, field 88 = 50 and field 80 = 20 give prnwidth 630.
                prnwidth = lwidth + *(int*)((nint)Aself + 88) - *(int*)((nint)Aself + 80);
            }
            else
            {
                *(int*)((nint)tx(Aself) + 4) = *(int*)((nint)Aself + 116);
                *(int*)((nint)ud(Aself) + 4) = *(int*)((nint)Aself + 124);
                prnwidth = lwidth + *(int*)((nint)Aself + 92) - *(int*)((nint)Aself + 84);
            }

            // True is returned if either stored width changed, or if vs rejects either member. In
            // the latter case ᜁ is applied to both members.
            if (*(int*)tx(Aself) != lwidth || *(int*)ud(Aself) != prnwidth)
            {
                *(int*)tx(Aself) = lwidth;
                *(int*)ud(Aself) = prnwidth;
                Result = true;
            }

            if (!vs(tx(Aself)) || !vs(ud(Aself)))
            {
                ᜁ(tx(Aself));
                ᜁ(ud(Aself));
                Result = true;
            }
        }

        return Result;
    }


    internal unsafe static void SetCaretPos(ᝨ* Aself, ᜃ* Apos, ᜄ* Asrc)
    {
        if (adk((ᜑ*)((nint)Aself + 12), Asrc))
        {
            ᜂ(Aself, Apos);
        }
        else
        {
            ᜏ((ᝨ.ᜁ*)((nint)Aself + 1728));
        }
    }


    /// <summary>
    /// Scans 52-byte segment records and returns a 1-based index, with 0 meaning none found. The
    /// loop stops at the first segment that starts after Apos, so it relies on the segments being
    /// sorted by position.
    /// </summary>
    internal unsafe static uint FindNearestSegment(ᝨ* Aself, an* Asegments, uint Acount, int Apos, int Amaxdist, an* Afound, ᝤ* Ahit)
    {
        uint lfound = 0u;
        if (Acount != 0u)
        {
            if (Ahit != null)
            {
                // A non-null Ahit replaces the caller's limit with the distance stored in its
                // field at offset 8.
                Amaxdist = *(int*)((nint)Ahit + 8);
            }
            // One is added so that a distance equal to the limit still matches. A limit of -1
            // becomes 0, which switches to the exact-match loop below.
            Amaxdist = Amaxdist + 1;

            if (Amaxdist != 0)
            {
                for (uint i = 0u; i < Acount; i++)
                {
                    an* lseg = (an*)((nint)Asegments + (int)(i * 52u));
                    if (ᜀ((an.ᜀ*)((nint)lseg + 48)))
                    {
                        continue;
                    }

                    int ltop = *(int*)lseg;
                    // A segment spans from top minus field 4 to top plus field 8. For example, top
                    // 100, field 4 = 10 and field 8 = 20 cover 90..120. With Apos 125 and a limit
                    // of 5, lafter is 5, which is under 6, so the segment matches at distance 5.
                    int lstart = ltop - *(int*)((nint)lseg + 4);
                    if (Apos < lstart)
                    {
                        int lbefore = lstart - Apos;
                        if (lbefore < Amaxdist)
                        {
                            Amaxdist = lbefore;
                            lfound = i + 1u;
                        }
                        // Later segments only lie further away, so a segment in front of Apos ends
                        // the search whether or not it matched.
                        break;
                    }

                    int lend = ltop + *(int*)((nint)lseg + 8);
                    if (Apos <= lend)
                    {
                        Amaxdist = 0;
                        lfound = i + 1u;
                        break;
                    }

                    int lafter = Apos - lend;
                    if (lafter < Amaxdist)
                    {
                        Amaxdist = lafter;
                        lfound = i + 1u;
                        // An exact hit cannot be improved on, so the scan stops.
                        if (Amaxdist == 0)
                        {
                            break;
                        }
                    }
                }
            }
            else
            {
                for (uint i = 0u; i < Acount; i++)
                {
                    an* lseg = (an*)((nint)Asegments + (int)(i * 52u));
                    // Skipped segments are ignored here too. Only the top position is compared,
                    // not the span.
                    if (!ᜀ((an.ᜀ*)((nint)lseg + 48)) && *(int*)lseg == Apos)
                    {
                        lfound = i + 1u;
                        break;
                    }
                }
            }
        }

        if (lfound != 0u)
        {
            // Converts the 1-based index back to a byte offset: index 3 gives offset 104.
            an* lseg = (an*)((nint)Asegments + (int)(lfound * 52u) - 52);
            if (Afound != null)
            {
                CopySegment(Afound, lseg);
            }
            // The hit receives the final distance, the 1-based index, and Apos relative to the
            // segment top, which may be negative. In exact mode the distance is 0.
            if (Ahit != null)
            {
                *(int*)((nint)Ahit + 8) = Amaxdist;
                *(int*)((nint)Ahit + 4) = (int)lfound;
                *(int*)((nint)Ahit + 12) = Apos - *(int*)lseg;
            }
        }

        return lfound;
    }


    internal unsafe static an* CopySegment(an* Adest, an* Asource)
    {
        // Copies the first 48 bytes as twelve ints. The member at 48 is then copied through ᜀ
        // instead, which completes the 52-byte record.
        for (int loffset = 0; loffset < 48; loffset += 4)
        {
            *(int*)((nint)Adest + loffset) = *(int*)((nint)Asource + loffset);
        }
        ᜀ((an.ᜀ*)((nint)Adest + 48), (an.ᜀ*)((nint)Asource + 48));
        return Adest;
    }


    internal unsafe static void SetScreenPos(ᝨ* Aself, ᜄ* Apos)
    {
        ᜁ((ᜑ*)((nint)Aself + 12), Apos);
        ᜀ(Aself, false);
    }


    internal unsafe static ᜑ.ᜁ GetTargetHeight(ᝨ* Aself)
    {
        ᜑ.ᜁ lht = kp((ᜑ*)((nint)Aself + 12));
        if (lht == ᜑ.ᜁ.hFull)
        {
            ᜏ((ᝨ.ᜁ*)((nint)Aself + 1728));
        }

        return lht;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool SendToNotifyWindow(ᝨ* Aself, uint Amsg, uint Awparam, int Alparam, int* Aresult)
    {
        bool Result = true;
        // A zero value at 1732, or one that qk reports as 0, is cleared so later calls take the
        // false path at once.
        if (*(int*)((nint)Aself + 1732) != 0 && qk(*(int*)((nint)Aself + 1732)) != 0)
        {
            Result = ᜀ(*(int*)((nint)Aself + 1732), Amsg, Awparam, Alparam, Aresult);
        }
        else
        {
            *(int*)((nint)Aself + 1732) = 0;
            Result = false;
        }

        return Result;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool StartRenderTo(ᝨ* Aself, ᜂ* Adev)
    {
        // Nothing else is done when kz fails, and its result is returned unchanged.
        bool Result = kz((d*)Aself, Adev);
        if (Result)
        {
            if (ᜍ(Aself))
            {
                ᜀ((ᝨ.ᜁ*)((nint)Aself + 1728));
            }
            // Both conditions are required, and kl must be strictly below 1400.
            if (kk((ᜑ*)((nint)Aself + 12)) && kl((ᜑ*)((nint)Aself + 12)) < 1400u)
            {
                ᜊ((ᝨ.ᜀ*)((nint)Aself + 1724));
            }
        }

        return Result;
    }


    internal unsafe static void ResetSizes(ᝨ* Aself, int Amode)
    {
        if (Amode == 0 && kk((ᜑ*)((nint)Aself + 12)))
        {
            ᜁ(Aself, 0);
            ᜁ((ᝨ.ᜁ*)((nint)Aself + 1728));
            adb(*(int*)((nint)Aself + 4), 0);
        }
    }


    internal unsafe static b* LockTextRenderer(ᝨ* Aself)
    {
        uh(Aself);
        *(int*)((nint)Aself + 2900) = ᜀ(*(int*)((nint)Aself + 4), ss(Aself, 1u), ss(Aself, 4u));
        b* Result = (b*)(*(int*)((nint)Aself + 2900));
        return Result;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool AttributesChanged(ᝨ* Aself, uint* Atextrenderer)
    {
        bool Result = false;
        // Compares the renderer's fields 4 and 16 against the same two ss values that
        // LockTextRenderer passes, and rebuilds through uh when either differs.
        if (*(int*)((nint)Atextrenderer + 4) != (int)ss(Aself, 1u) || *(int*)((nint)Atextrenderer + 16) != (int)ss(Aself, 4u))
        {
            uh(Aself);
            Result = true;
        }

        return Result;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag32(ᜍ* Aself)
    {
        return (*(int*)Aself & 0x20) != 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsControlKeyDown()
    {
        const int lcvk = 17;
        // Only the high bit of the returned state is tested.
        return (afa(lcvk) & 0x8000) != 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsShiftKeyDown()
    {
        const int lcshift = 16;
        return (afa(lcshift) & 0x8000) != 0;
    }


    internal unsafe static uint LineLength(ᜑ* Aself)
    {
        uint Result = (uint)(*(int*)((nint)Aself + 424));
        return Result;
    }


    internal unsafe static uint LineTextPosition(ᜑ* Aself)
    {
        uint Result = um(Aself, (uint)(*(int*)((nint)Aself + 452)));
        return Result;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool IsFlag256Clear(ᜑ* Aself)
    {
        return (*(int*)((nint)Aself + 316) & 0x0100) == 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool IsFlag512Clear(ᜑ* Aself)
    {
        return (*(int*)((nint)Aself + 316) & 0x0200) == 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag16(ai* Atxt)
    {
        return (*(int*)Atxt & 0x0010) != 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag8192(ai* Atxt)
    {
        return (*(int*)Atxt & 0x2000) != 0;
    }


    internal unsafe static void SetSameAsStart(aj* sel)
    {
        *(int*)sel = 0x4;
    }


    internal unsafe static aj* CopyFlags(aj* Aself, uint* Asource)
    {
        *(int*)Aself = *(int*)Asource;
        return Aself;
    }


    internal unsafe static void InitFlags(aq* Aself)
    {
        ᜁ((aj*)((nint)Aself + 12));
    }


    internal unsafe static void SetSameAsStart(aq* Aself)
    {
        SetSameAsStart((aj*)((nint)Aself + 12));
    }


    internal unsafe static void SetSameAsStart(ᝮ* Aself)
    {
        SetSameAsStart((aj*)((nint)Aself + 12));
    }


    internal unsafe static void SetFlag2(al.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel | 0x2;
    }


    internal unsafe static void ClearFlag2(al.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel & -3;
    }


    internal unsafe static void SetFlag2(al* Aself)
    {
        SetFlag2((al.ᜀ*)((nint)Aself + 8));
    }


    internal unsafe static void ClearFlag2(al* Aself)
    {
        ClearFlag2((al.ᜀ*)((nint)Aself + 8));
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag2(an.ᜀ* sel)
    {
        return (*(int*)sel & 0x2) != 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag4(an.ᜀ* sel)
    {
        return (*(int*)sel & 0x4) != 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag8(an.ᜀ* sel)
    {
        return (*(int*)sel & 0x8) != 0;
    }


    internal unsafe static int SegmentBottom(an* sel)
    {
        // Same end position that FindNearestSegment uses: top plus field 8.
        int Result = *(int*)sel + *(int*)((nint)sel + 8);
        return Result;
    }


    internal unsafe static void InitFlags(ᝫ* Aself)
    {
        ᜁ((aj*)((nint)Aself + 16));
    }


    internal unsafe static void SetSameAsStart(ᝫ* Aself)
    {
        SetSameAsStart((aj*)((nint)Aself + 16));
    }


    internal unsafe static void ClearFlag2(ᝢ.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel & -3;
    }


    internal unsafe static void ClearFlag4(ᝢ.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel & -5;
    }


    internal unsafe static void SetFlag8(ᝢ.ᜀ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 8;
        }
        else
        {
            *(int*)sel = *(int*)sel & -9;
        }
    }


    internal unsafe static void ClearFlags1To4(ᝢ.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel & -8;
    }


    internal unsafe static void ClearFlags(ᝢ.ᜀ* sel, uint Aflags)
    {
        *(int*)sel = *(int*)sel & ~(int)Aflags;
    }


    internal unsafe static void Clear(ᝤ* sel)
    {
        ᜀ((void*)sel, 0, 32u);
    }


    internal unsafe static ᝤ* Construct(ᝤ* sel)
    {
        Clear(sel);
        return sel;
    }


    internal unsafe static void Destruct(ᝤ* sel)
    {
    }


    internal unsafe static void SetFlag1(ᝦ.ᜁ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 1;
        }
        else
        {
            *(int*)sel = *(int*)sel & -2;
        }
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag1(ᝦ.ᜁ* sel)
    {
        return (*(int*)sel & 0x1) != 0;
    }


    internal unsafe static void SetFlag2(ᝦ.ᜁ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 2;
        }
        else
        {
            *(int*)sel = *(int*)sel & -3;
        }
    }


    internal unsafe static void ClearFlag2(ᝦ.ᜁ* sel)
    {
        *(int*)sel = *(int*)sel & -3;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag2(ᝦ.ᜁ* sel)
    {
        return (*(int*)sel & 0x2) != 0;
    }


    internal unsafe static void SetFlag4(ᝦ.ᜁ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 4;
        }
        else
        {
            *(int*)sel = *(int*)sel & -5;
        }
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag4(ᝦ.ᜁ* sel)
    {
        return (*(int*)sel & 0x4) != 0;
    }


    internal unsafe static void SetFlag8(ᝦ.ᜁ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 8;
        }
        else
        {
            *(int*)sel = *(int*)sel & -9;
        }
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag8(ᝦ.ᜁ* sel)
    {
        return (*(int*)sel & 0x8) != 0;
    }


    internal unsafe static void SetFlag16(ᝦ.ᜁ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 16;
        }
        else
        {
            *(int*)sel = *(int*)sel & -17;
        }
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag16(ᝦ.ᜁ* sel)
    {
        return (*(int*)sel & 0x10) != 0;
    }


    internal unsafe static void SetFlag32(ᝦ.ᜁ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 32;
        }
        else
        {
            *(int*)sel = *(int*)sel & -33;
        }
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag32(ᝦ.ᜁ* sel)
    {
        return (*(int*)sel & 0x20) != 0;
    }


    internal unsafe static void SetFlag64(ᝦ.ᜁ* sel, [MarshalAs(UnmanagedType.U1)] bool Avalue)
    {
        if (Avalue)
        {
            *(int*)sel = *(int*)sel | 64;
        }
        else
        {
            *(int*)sel = *(int*)sel & -65;
        }
    }


    internal unsafe static void ClearFlag64(ᝦ.ᜁ* sel)
    {
        *(int*)sel = *(int*)sel & -65;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag64(ᝦ.ᜁ* sel)
    {
        return (*(int*)sel & 0x40) != 0;
    }


    internal unsafe static void SetFlags1And2(ᝦ.ᜁ* sel)
    {
        *(int*)sel = *(int*)sel | 3;
    }


    internal unsafe static void Reset(ᝦ* Aself)
    {
        ᜀ(Aself);
    }


    internal unsafe static void ClearRect(ᝦ* Aself)
    {
        *(int*)((nint)Aself + 56) = 0;
        *(int*)((nint)Aself + 60) = 0;
        *(int*)((nint)Aself + 64) = 0;
        *(int*)((nint)Aself + 68) = 0;
    }


    internal unsafe static void Forward(ᝩ* Aself, ᜟ* Atarget, int Avalue)
    {
        ᜁ(*(int*)Aself, Atarget, Avalue);
    }


    internal unsafe static void SetFlag16(ᝨ.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel | 16;
    }


    internal unsafe static void SetFlag32(ᝨ.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel | 32;
    }


    internal unsafe static void ClearFlag32(ᝨ.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel & -33;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag128(ᝨ.ᜀ* sel)
    {
        return (*(int*)sel & 0x80) != 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag256(ᝨ.ᜀ* sel)
    {
        return (*(int*)sel & 0x100) != 0;
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool HasFlag2048(ᝨ.ᜀ* sel)
    {
        return (*(int*)sel & 0x800) != 0;
    }


    internal unsafe static void ClearFlags16And32(ᝨ.ᜀ* sel)
    {
        *(int*)sel = *(int*)sel & -49;
    }


    internal unsafe static ᝨ.ᜀ* AssignFlags(ᝨ.ᜀ* sel, uint Avalue)
    {
        *(int*)sel = (int)Avalue;
        return sel;
    }


    internal unsafe static uint MaskFlags(ᝨ.ᜀ* sel, uint* Amask)
    {
        uint Result = (uint)(*(int*)sel & *(int*)Amask);
        return Result;
    }


    internal unsafe static void MergeFlags(ᝨ.ᜀ* sel, ᝨ.ᜀ* Aother)
    {
        *(int*)sel = *(int*)sel | *(int*)Aother;
    }


    internal unsafe static void ApplyPosWithFlag2Cleared(ᝨ* Aself, ᜃ* Apos)
    {
        // The flag is cleared before ᜀ runs, so that call already sees it clear.
        ClearFlag2((ᝢ.ᜀ*)((nint)Aself + 2203));
        ᜀ(Aself, Apos, 0);
    }


    internal unsafe static int ClampToRange(ᝨ* Aself, int Avalue)
    {
        int Result;
        // The lower bound is checked first, so if the bound at 2304 exceeds the one at 2308, the
        // lower bound wins. With bounds 10..50, 5 gives 10, 70 gives 50 and 30 stays 30.
        if (Avalue <= *(int*)((nint)Aself + 2304))
        {
            Result = *(int*)((nint)Aself + 2304);
        }
        else if (Avalue >= *(int*)((nint)Aself + 2308))
        {
            Result = *(int*)((nint)Aself + 2308);
        }
        else
        {
            Result = Avalue;
        }
        return Result;
    }


    internal unsafe static void ApplyPosMarked(ᝨ* Aself, ᜃ* Apos)
    {
        sr((ᝢ.ᜀ*)((nint)Aself + 2203));
        ᜃ(Aself, Apos, 0);
    }


    internal unsafe static uint OffsetFromStart(ᝨ* Aself, int Avalue, int Aextra, [MarshalAs(UnmanagedType.U1)] bool Aflag)
    {
        // Avalue is taken relative to the base at 2045. OffsetFromEnd instead measures back from
        // the value at 2053.
        uint Result = ᜂ(Aself, Avalue - *(int*)((nint)Aself + 2045), Aextra, Aflag);
        return Result;
    }


    internal unsafe static uint OffsetFromStart(ᝨ* Aself, int Avalue, [MarshalAs(UnmanagedType.U1)] bool Aflag)
    {
        // Uses the value at 1928 as the default Aextra.
        uint Result = OffsetFromStart(Aself, Avalue, *(int*)((nint)Aself + 1928), Aflag);
        return Result;
    }


    internal unsafe static uint OffsetFromEnd(ᝨ* Aself, int Avalue, int Aextra, [MarshalAs(UnmanagedType.U1)] bool Aflag)
    {
        uint Result = ᜂ(Aself, *(int*)((nint)Aself + 2053) - Avalue, Aextra, Aflag);
        return Result;
    }


    internal unsafe static uint OffsetFromEnd(ᝨ* Aself, int Avalue, [MarshalAs(UnmanagedType.U1)] bool Aflag)
    {
        uint Result = OffsetFromEnd(Aself, Avalue, *(int*)((nint)Aself + 1928), Aflag);
        return Result;
    }


    internal unsafe static void ApplyPosWithFlag4Cleared(ᝨ* Aself, ᜃ* Apos)
    {
        ClearFlag4((ᝢ.ᜀ*)((nint)Aself + 2203));
        ᜄ(Aself, Apos, 0);
    }


    internal unsafe static ak* GetFirstCursor(ᝨ* Aself)
    {
        // The three cursor records sit 12 bytes apart, at 2356, 2368 and 2380.
        return (ak*)((nint)Aself + 2356);
    }


    internal unsafe static ak* GetSecondCursor(ᝨ* Aself)
    {
        return (ak*)((nint)Aself + 2368);
    }


    internal unsafe static ak* GetThirdCursor(ᝨ* Aself)
    {
        return (ak*)((nint)Aself + 2380);
    }


    internal unsafe static void Clear(ᝪ* sel)
    {
        ᜀ((void*)sel, 0, 328u);
    }


    internal unsafe static void Reset(ᝪ* sel)
    {
        Clear(sel);
    }


    internal unsafe static void Destruct(ᝪ* sel)
    {
    }


    internal unsafe static void Release(ᝪ* sel)
    {
        // Only acts when field 320 is nonzero. Reset then zeroes all 328 bytes, including that
        // field, so a repeated Release does nothing.
        if (*(int*)((nint)sel + 320) != 0)
        {
            ᜀ(*(int*)((nint)sel + 328), sel);
            Reset(sel);
        }
    }


    internal unsafe static ᝫ* Construct(ᝫ* sel)
    {
        ta((aj*)((nint)sel + 16));
        return sel;
    }


    internal unsafe static ᝬ* Construct(ᝬ* scel, ᝨ* Aself, ᜃ* Apos)
    {
        ᜀ((ᝪ*)scel, Aself, Apos, ᝪ.ᜀ.LineCompare, false);
        return scel;
    }


    internal unsafe static void Destruct(ᝬ* scel)
    {
        Destruct((ᝪ*)scel);
    }


    internal unsafe static ap* Construct(ap* scel, ᝨ* Aself, ᜃ* Apos, [MarshalAs(UnmanagedType.U1)] bool Aflag)
    {
        ᜀ((ᝪ*)scel, Aself, Apos, ᝪ.ᜀ.PortionCompare, Aflag);
        return scel;
    }


    internal unsafe static void Destruct(ap* scel)
    {
        Destruct((ᝪ*)scel);
    }


    internal unsafe static void ApplyPendingAction(ᝨ* Aself)
    {
        int lpending = *(int*)((nint)Aself + 2272);
        if (lpending != 0)
        {
            *(int*)((nint)Aself + 2272) = 0;
            ᜋ(Aself);
            ᜀ((ᜐ**)((nint)Aself + 1420));
            ClearFlags16And32((ᝨ.ᜀ*)((nint)Aself + 1724));
            // 15 clears the low four bits of the flag word at 2203.
            ClearFlags((ᝢ.ᜀ*)((nint)Aself + 2203), 15u);
            // Value 11 deliberately does nothing further. Values 10, 14 and 17 take one call on
            // the member at 1728, and every other nonzero value takes the other.
            switch (lpending)
            {
                case 10:
                case 14:
                case 17:
                    ᜀ((ᝨ.ᜁ*)((nint)Aself + 1728));
                    break;
                case 11:
                    break;
                default:
                    ᜏ((ᝨ.ᜁ*)((nint)Aself + 1728));
                    break;
            }
        }
    }


    [return: MarshalAs(UnmanagedType.U1)]
    internal unsafe static bool NotifyNextStep(ᝨ* Aself, ᜃ* Apos)
    {
        bool Result = false;
        if (HasFlag128((ᝨ.ᜀ*)((nint)Aself + 1724)) && ᜀ((ᜟ*)((nint)Aself + 2444), (ᜄ*)((nint)Aself + 1840)))
        {
            *(int*)((nint)Aself + 1924) = *(int*)((nint)Aself + 1924) + 1;
            // The counter cycles 1..5: after 5 comes 6, which is reset to 1. The unsigned compare
            // also sends a negative stored value back to 1.
            if ((uint)(*(int*)((nint)Aself + 1924)) > 5u)
            {
                *(int*)((nint)Aself + 1924) = 1;
            }
            ᜁ(Aself, Apos, false);
            // The counter value goes out as the third argument, so it always lies in 1..5 here.
            ᜀ(Aself, 1041u, (uint)(*(int*)((nint)Aself + 1924)), *(int*)((nint)Aself + 4), 0);
            Result = true;
        }
        return Result;
    }
}
