/*
 * Provides low-level helpers that read and write fixed byte offsets inside raw Slider, WindowLink,
 * DrawContext, Options and Request records, together with small text and color utilities. The
 * slider helpers switch visibility and layout bits, work out track bounds, answer custom-draw
 * notifications and drop cached images when settings change. The window-link helpers wrap a native
 * window handle stored at offset 0 of the link. A failed native call is routed through CheckAlive,
 * which marks the link lost, and PollStatus later reports that loss once. Integer flag words at
 * link offset 12 track waiting, throttled and unresponsive states, and message and request ids are
 * matched on completion. FormatFixedPoint and ParseFixedPoint convert between scaled integers and
 * decimal text.
 */
using System.Runtime.InteropServices;

unsafe partial class Module1
{
    /// <summary>
    /// Returns true only when the requested visibility differs from what IsVisible reported before
    /// the call. Only in that case are the native window and the parent told about the change.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool SetVisible(Slider* slider, [MarshalAs(UnmanagedType.U1)] bool visible, uint notifyCode)
    {
        bool wasVisible = IsVisible(slider);
        bool changed = false;
        // The hidden bit in the state word at offset 1724 is written even when nothing changes.
        // Showing the slider also zeroes the int at offset 1736.
        if (visible)
        {
            *(int*)((nint)slider + 1736) = 0;
            ClearHidden((Slider.State*)((nint)slider + 1724));
        }
        else
        {
            SetHidden((Slider.State*)((nint)slider + 1724));
        }
        // The transition check uses the value captured before the state bits were rewritten. A
        // notifyCode of 0 updates the window but sends no parent notification.
        if (visible != wasVisible)
        {
            changed = true;
            ApplyWindowVisibility(slider, visible);
            if (notifyCode != 0u)
            {
                NotifyParent((ControlBase*)slider, notifyCode);
            }
        }
        return changed;
    }

    /// <summary>
    /// Fixes the left and top edges at 10 and 2 and places the far edges 10 and 2 units in from the
    /// ints at offsets 1272 and 1276. It clamps so that the far edge never lies before the near
    /// edge. Example: 100 at offset 1272 gives left 10, right 90 (copied to offset 2280) and inner
    /// left 11; 15 gives right max(10, 5) = 10.
    /// </summary>
    internal static void ComputeTrackLimits(Slider* slider)
    {
        *(int*)((nint)slider + 2256) = 10;
        int right = *(int*)((nint)slider + 2256) > *(int*)((nint)slider + 1272) - 10
            ? *(int*)((nint)slider + 2256)
            : *(int*)((nint)slider + 1272) - 10;
        *(int*)((nint)slider + 2264) = right;
        *(int*)((nint)slider + 2280) = *(int*)((nint)slider + 2264);
        // The inner edge is one past the near edge but is capped at the far edge, so with right 10
        // the inner left is 10, not 11.
        int innerLeft = *(int*)((nint)slider + 2256) + 1 < *(int*)((nint)slider + 2264)
            ? *(int*)((nint)slider + 2256) + 1
            : *(int*)((nint)slider + 2264);
        *(int*)((nint)slider + 2272) = innerLeft;
        *(int*)((nint)slider + 2260) = 2;
        // Uses the same scheme vertically with a margin of 2. For example, 50 at offset 1276 gives
        // bottom 48 (copied to offset 2284) and inner top 3.
        int bottom = *(int*)((nint)slider + 2260) > *(int*)((nint)slider + 1276) - 2
            ? *(int*)((nint)slider + 2260)
            : *(int*)((nint)slider + 1276) - 2;
        *(int*)((nint)slider + 2268) = bottom;
        *(int*)((nint)slider + 2284) = *(int*)((nint)slider + 2268);
        int innerTop = *(int*)((nint)slider + 2260) + 1 < *(int*)((nint)slider + 2268)
            ? *(int*)((nint)slider + 2260) + 1
            : *(int*)((nint)slider + 2268);
        *(int*)((nint)slider + 2276) = innerTop;
    }

    /// <summary>
    /// Does nothing unless the control style at offset 1720 is active and a window handle is stored
    /// at offset 3652. The flag word passed is 64|23 = 87 to show and 128|23 = 151 to hide.
    /// </summary>
    internal static void ApplyWindowVisibility(Slider* slider, [MarshalAs(UnmanagedType.U1)] bool visible)
    {
        if (IsActive((ControlStyle*)((nint)slider + 1720)) && *(int*)((nint)slider + 3652) != 0)
        {
            int showFlag = visible ? 64 : 128;
            SetWindowPosition(*(int*)((nint)slider + 3652), 0, 0, 0, 0, 0, (uint)(showFlag | 23));
        }
    }

    /// <summary>
    /// Zeroes all 40 bytes, which is the ten int fields that ResetOptions fills.
    /// </summary>
    internal static void ClearOptions(Options* options)
    {
        FillBytes((void*)options, 0, 40u);
    }

    /// <summary>
    /// Sets every one of the ten int fields to 1 except the third one (offset 8), which is set to
    /// 0.
    /// </summary>
    internal static void ResetOptions(Options* options)
    {
        *(int*)options = 1;
        *(int*)((nint)options + 4) = 1;
        *(int*)((nint)options + 8) = 0;
        *(int*)((nint)options + 12) = 1;
        *(int*)((nint)options + 16) = 1;
        *(int*)((nint)options + 20) = 1;
        *(int*)((nint)options + 24) = 1;
        *(int*)((nint)options + 28) = 1;
        *(int*)((nint)options + 32) = 1;
        *(int*)((nint)options + 36) = 1;
    }

    /// <summary>
    /// Only zeroes the record and does not apply ResetOptions' defaults. It returns the same
    /// pointer so the call can be chained.
    /// </summary>
    internal static Options* InitOptions(Options* options)
    {
        ClearOptions(options);
        return options;
    }

    internal static void ClearPendingMessage(PendingMessage* message)
    {
        FillBytes((void*)message, 0, 32u);
    }

    /// <summary>
    /// Clears the whole request first, then stores the id in its first int. CompleteRequest later
    /// matches against that stored id.
    /// </summary>
    internal static void StartRequest(Request* request, uint id)
    {
        ClearRequest(request);
        *(int*)request = (int)id;
    }

    /// <summary>
    /// Zeroes the 84 bytes starting at offset 68, then stores value there as a short. Only the low
    /// 16 bits survive, so 0x12345 is stored as 0x2345.
    /// </summary>
    internal static void ResetRequestData(Request* request, uint value)
    {
        FillBytes((void*)((nint)request + 68), 0, 84u);
        *(short*)((nint)request + 68) = (short)value;
    }

    /// <summary>
    /// UseWideApi picks which of the two getters reads the window value.
    /// </summary>
    internal static uint GetWindowLongValue(WindowHandle* window, int index)
    {
        if (UseWideApi() != 0)
        {
            return GetWindowLongWide(window, index);
        }
        return GetWindowLongNarrow(window, index);
    }

    /// <summary>
    /// The flag word uses these bits: 2 busy, 4 active, 8 throttled, 16 waiting, 32 unresponsive
    /// and 64 lost. Bit 1 is set and cleared together with lost.
    /// </summary>
    internal static void SetBusy(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags | 2;
    }

    internal static void ClearBusy(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags & -3;
    }

    /// <summary>
    /// Calling this with false has the same effect as ClearActive.
    /// </summary>
    internal static void SetActive(WindowLink.Flags* flags, [MarshalAs(UnmanagedType.U1)] bool active)
    {
        if (active)
        {
            *(int*)flags = *(int*)flags | 4;
        }
        else
        {
            *(int*)flags = *(int*)flags & -5;
        }
    }

    internal static void ClearActive(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags & -5;
    }

    internal static void SetThrottled(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags | 8;
    }

    internal static void ClearThrottled(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags & -9;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsThrottled(WindowLink.Flags* flags)
    {
        return (*(int*)flags & 8) != 0;
    }

    internal static void SetWaiting(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags | 16;
    }

    internal static void ClearWaiting(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags & -17;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsWaiting(WindowLink.Flags* flags)
    {
        return (*(int*)flags & 16) != 0;
    }

    internal static void SetUnresponsive(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags | 32;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsUnresponsive(WindowLink.Flags* flags)
    {
        return (*(int*)flags & 32) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsLost(WindowLink.Flags* flags)
    {
        return (*(int*)flags & 64) != 0;
    }

    /// <summary>
    /// Masking with -127 (~126) clears bits 2 through 64, including unresponsive, and keeps bit 1
    /// and everything above 64.
    /// </summary>
    internal static void ResetFlags(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags & -127;
    }

    /// <summary>
    /// ORs in 65, which sets both bit 64 and bit 1. ClearLost removes them together.
    /// </summary>
    internal static void MarkLost(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags | 65;
    }

    /// <summary>
    /// Masking with -66 (~65) clears bits 64 and 1 and leaves the other state bits untouched.
    /// </summary>
    internal static void ClearLost(WindowLink.Flags* flags)
    {
        *(int*)flags = *(int*)flags & -66;
    }

    internal static WindowLink.Flags* InitFlags(WindowLink.Flags* flags)
    {
        *(int*)flags = 0;
        return flags;
    }

    /// <summary>
    /// Overwrites the whole flag word with the source value and returns the same pointer.
    /// </summary>
    internal static WindowLink.Flags* CopyFlags(WindowLink.Flags* flags, uint* source)
    {
        *(int*)flags = *(int*)source;
        return flags;
    }

    /// <summary>
    /// The X and Y offsets live at link offsets 428 and 432. Both are stored raw, with no
    /// validation.
    /// </summary>
    internal static void SetOffsetX(WindowLink* link, uint value)
    {
        *(int*)((nint)link + 428) = (int)value;
    }

    internal static void SetOffsetY(WindowLink* link, uint value)
    {
        *(int*)((nint)link + 432) = (int)value;
    }

    /// <summary>
    /// A zero handle just reports false and sets no flags. A nonzero handle that IsWindowHandle
    /// rejects is detached with AttachHandle(link, 0) and marked lost, so PollStatus can tell a
    /// vanished window from one that was never attached.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool CheckAlive(WindowLink* link)
    {
        bool alive = true;
        if (*(int*)link == 0)
        {
            alive = false;
        }
        else if (IsWindowHandle(*(int*)link) == 0)
        {
            AttachHandle(link, 0);
            MarkLost((WindowLink.Flags*)((nint)link + 12));
            alive = false;
        }
        return alive;
    }

    /// <summary>
    /// Reports Ok while the link is alive. Otherwise it reports Lost if the lost bit is set and
    /// Closed if not. The lost bit is cleared afterwards, so each MarkLost produces one Lost
    /// report.
    /// </summary>
    internal static WindowLink.Status PollStatus(WindowLink* link)
    {
        WindowLink.Status status = WindowLink.Status.Ok;
        if (!CheckAlive(link))
        {
            status = IsLost((WindowLink.Flags*)((nint)link + 12)) ? WindowLink.Status.Lost : WindowLink.Status.Closed;
            ClearLost((WindowLink.Flags*)((nint)link + 12));
        }
        return status;
    }

    /// <summary>
    /// Fails at once when there is no handle or when the link has been flagged unresponsive. The
    /// unresponsive flag stays set until something clears bit 32, such as ResetFlags. Each success
    /// resets the consecutive-failure counter at offset 8.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool SendMessageChecked(WindowLink* link, uint message, uint wParam, int lParam, int* result)
    {
        bool sent = true;
        if (*(int*)link == 0 || IsUnresponsive((WindowLink.Flags*)((nint)link + 12)))
        {
            sent = false;
        }
        else if (SendMessageWithTimeout(*(int*)link, message, wParam, lParam, result))
        {
            *(int*)((nint)link + 8) = 0;
        }
        else
        {
            sent = false;
            // A failure counts only while the window still exists. A vanished window is marked
            // lost instead. The tenth consecutive counted failure sets unresponsive, which blocks
            // all later sends.
            if (CheckAlive(link))
            {
                *(int*)((nint)link + 8) = *(int*)((nint)link + 8) + 1;
                if ((uint)(*(int*)((nint)link + 8)) >= 10u)
                {
                    SetUnresponsive((WindowLink.Flags*)((nint)link + 12));
                }
            }
        }
        return sent;
    }

    /// <summary>
    /// Checks liveness only for an attached window that is neither the active window nor a child of
    /// another window. A dead handle then becomes Lost through CheckAlive.
    /// </summary>
    internal static void Revalidate(WindowLink* link)
    {
        if (*(int*)link != 0 && *(int*)link != (nint)GetActiveWindowHandle() && GetParentWindow(*(int*)link) == null)
        {
            CheckAlive(link);
        }
    }

    /// <summary>
    /// Follows the shared pattern: no handle gives false, and a failed native call runs CheckAlive
    /// so a destroyed window gets marked lost before false is returned.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool Redraw(WindowLink* link, uint flags)
    {
        bool redrawn;
        if (*(int*)link == 0)
        {
            redrawn = false;
        }
        else if (RedrawWindow(*(int*)link, 0, 0, flags) != 0)
        {
            redrawn = true;
        }
        else
        {
            CheckAlive(link);
            redrawn = false;
        }
        return redrawn;
    }

    /// <summary>
    /// On success the client rectangle is cached at link offset 360, where other code can read it
    /// without another native call.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool RefreshClientRect(WindowLink* link)
    {
        bool read;
        if (*(int*)link == 0)
        {
            read = false;
        }
        else if (GetClientRect(*(int*)link, (Rect*)((nint)link + 360)) != 0)
        {
            read = true;
        }
        else
        {
            CheckAlive(link);
            read = false;
        }
        return read;
    }

    /// <summary>
    /// Calls the native overload that takes the raw handle, and applies the same
    /// CheckAlive-on-failure rule as Redraw.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool GetWindowRect(WindowLink* link, Rect* rect)
    {
        bool read;
        if (*(int*)link == 0)
        {
            read = false;
        }
        else if (GetWindowRect(*(int*)link, rect) != 0)
        {
            read = true;
        }
        else
        {
            CheckAlive(link);
            read = false;
        }
        return read;
    }

    /// <summary>
    /// The last error is cleared first because a zero return from MapWindowPoints can be a real
    /// result. Zero counts as failure only when an error code was actually recorded.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool MapPoints(WindowLink* link, WindowHandle* target, Point* points, uint count)
    {
        bool mapped;
        if (*(int*)link == 0)
        {
            mapped = false;
        }
        else
        {
            SetLastErrorCode(0u);
            if (MapWindowPoints(*(int*)link, target, points, count) != 0)
            {
                mapped = true;
            }
            else if (FetchLastError() == 0u)
            {
                mapped = true;
            }
            else
            {
                CheckAlive(link);
                mapped = false;
            }
        }
        return mapped;
    }

    /// <summary>
    /// Sends message 36 with the info pointer narrowed to an int as lParam, and no result slot. On
    /// any failure, including an unresponsive link, all 40 bytes of info are zeroed so the caller
    /// never reads leftover data.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool QueryMinMaxInfo(WindowLink* link, MinMaxInfo* info)
    {
        bool received = SendMessageChecked(link, 36u, 0u, (int)info, null);
        if (!received)
        {
            FillBytes((void*)info, 0, 40u);
        }
        return received;
    }

    /// <summary>
    /// Arms the pending-message slot at offset 16 with the expected id and clears the active bit.
    /// When the int at offset 4 is 1400 or more, it also sets throttled.
    /// </summary>
    internal static void ExpectMessage(WindowLink* link, uint id)
    {
        SetActive((WindowLink.Flags*)((nint)link + 12), false);
        ClearPendingMessage((PendingMessage*)((nint)link + 16));
        *(int*)((nint)link + 16) = (int)id;
        if ((uint)(*(int*)((nint)link + 4)) >= 1400u)
        {
            SetThrottled((WindowLink.Flags*)((nint)link + 12));
        }
    }

    /// <summary>
    /// Completes when the int at offset 4 is at least 1400 or the id matches the pending one.
    /// Example: with 1200 there and pending id 7, id 9 returns false. With 1500 there, any id
    /// completes and clears the slot and the waiting bit.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool TryCompleteMessage(WindowLink* link, uint id)
    {
        bool completed = !((uint)(*(int*)((nint)link + 4)) < 1400u && (int)id != *(int*)((nint)link + 16));
        if (completed)
        {
            ClearPendingMessage((PendingMessage*)((nint)link + 16));
            ClearWaiting((WindowLink.Flags*)((nint)link + 12));
        }
        return completed;
    }

    /// <summary>
    /// Starts the main request at offset 48 and sets waiting while clearing active. Only a
    /// CompleteRequest with the same id clears waiting again.
    /// </summary>
    internal static void BeginRequest(WindowLink* link, uint id)
    {
        StartRequest((Request*)((nint)link + 48), id);
        SetWaiting((WindowLink.Flags*)((nint)link + 12));
        SetActive((WindowLink.Flags*)((nint)link + 12), false);
    }

    /// <summary>
    /// Completes only when the id matches the one stored at offset 48. A stale or mismatched id
    /// leaves waiting set and returns false.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool CompleteRequest(WindowLink* link, uint id)
    {
        if ((int)id == *(int*)((nint)link + 48))
        {
            ClearWaiting((WindowLink.Flags*)((nint)link + 12));
            CloseRequest((Request*)((nint)link + 48));
            return true;
        }
        return false;
    }

    /// <summary>
    /// The follow-up request at offset 204 is always cleared first, even for id 0. Id 0 means no
    /// follow-up and returns false without calling SubmitRequest.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool BeginFollowUpRequest(WindowLink* link, uint id)
    {
        bool started;
        ClearRequest((Request*)((nint)link + 204));
        if (id == 0u)
        {
            started = false;
        }
        else
        {
            *(int*)((nint)link + 204) = (int)id;
            started = SubmitRequest(link);
        }
        return started;
    }

    /// <summary>
    /// A matching id clears the follow-up slot and returns true. Any other id leaves it in place.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool CompleteFollowUpRequest(WindowLink* link, uint id)
    {
        if ((int)id == *(int*)((nint)link + 204))
        {
            ClearRequest((Request*)((nint)link + 204));
            return true;
        }
        return false;
    }

    /// <summary>
    /// These two clear bit 64 and bit 4096 of the style word, using the masks -65 and -4097.
    /// </summary>
    internal static void ClearStyleFlag64(ControlStyle* style)
    {
        *(int*)style = *(int*)style & -65;
    }

    internal static void ClearStyleFlag4096(ControlStyle* style)
    {
        *(int*)style = *(int*)style & -4097;
    }

    /// <summary>
    /// Bit 2048 of the slider state word is highlighted, and bit 4096 is the bit IsPressed reads.
    /// </summary>
    internal static void SetHighlighted(Slider.State* state, [MarshalAs(UnmanagedType.U1)] bool highlighted)
    {
        if (highlighted)
        {
            *(int*)state = *(int*)state | 2048;
        }
        else
        {
            *(int*)state = *(int*)state & -2049;
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsHighlighted(Slider.State* state)
    {
        return (*(int*)state & 2048) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsPressed(Slider.State* state)
    {
        return (*(int*)state & 4096) != 0;
    }

    /// <summary>
    /// The two layout bits (mask 1536) are exclusive: horizontal leaves only 512 set and vertical
    /// only 1024.
    /// </summary>
    internal static void SetHorizontalLayout(Slider.State* state)
    {
        ReplaceBits(state, 1536u, 512u);
    }

    internal static void SetVerticalLayout(Slider.State* state)
    {
        ReplaceBits(state, 1536u, 1024u);
    }

    /// <summary>
    /// Clears every bit in mask, then ORs in bits. Example: state 0x0E00 with mask 1536 and bits
    /// 512 becomes 0x0A00. Bits outside the mask are still set if passed.
    /// </summary>
    internal static void ReplaceBits(Slider.State* state, uint mask, uint bits)
    {
        *(int*)state = *(int*)state & ~(int)mask | (int)bits;
    }

    /// <summary>
    /// Option flags are single bytes starting at slider offset 3642 (3624 + 18). Index 0 reads the
    /// byte at 3642, and any nonzero byte counts as set.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsOptionSet(Slider* slider, uint index)
    {
        return *(byte*)((nint)slider + 3624 + (int)(index + 18u)) != 0;
    }

    /// <summary>
    /// int.MinValue at offset 1700 serves as the no-position marker. It counts only when option 0
    /// is off.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsPositionUnset(Slider* slider)
    {
        return !IsOptionSet(slider, 0u) && *(int*)((nint)slider + 1700) == int.MinValue;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool HasNoItems(Slider* slider)
    {
        return (int)GetItemCount(slider) == 0;
    }

    /// <summary>
    /// Stores the raw value at channel offset 72. It then clamps a copy to the slider's maximum
    /// (offset 3720) and minimum (offset 3716), and stores 1000·log10 of the clamped value,
    /// truncated, at offset 96. Example: 50 with a range of 10..1000 gives 1698, and 100 gives
    /// 2000.
    /// </summary>
    internal static void SetChannelValue(Slider* slider, Channel* channel, uint value)
    {
        *(int*)((nint)channel + 72) = (int)value;
        uint maximum = (uint)(*(int*)((nint)slider + 3720));
        uint minimum = (uint)(*(int*)((nint)slider + 3716));
        uint clamped = value < maximum ? value : maximum;
        // The minimum is applied after the maximum, so it wins if the two bounds cross.
        if (clamped <= minimum)
        {
            clamped = minimum;
        }
        *(uint*)((nint)channel + 96) = (uint)(1000d * System.Math.Log10((double)clamped));
        // Only an attached slider window receives message 1029 (wParam 1, the log value) and a
        // view update without relayout.
        if (*(int*)((nint)slider + 3652) != 0)
        {
            SendWindowMessage(*(int*)((nint)slider + 3652), 1029u, 1u, *(int*)((nint)channel + 96), 0);
            UpdateView(slider, false);
        }
    }

    /// <summary>
    /// Dispatches on the code read at offset 8 of the header. Code 4294967284 goes to the
    /// custom-draw handler. Code 4294967280 revalidates the link at slider offset 12, but only when
    /// the slider's window is the active one. Every other code returns 0.
    /// </summary>
    internal static int HandleNotify(Slider* slider, NotifyHeader* header)
    {
        int result = 0;
        uint code = (uint)(*(int*)((nint)header + 8));
        if (code == 4294967284u)
        {
            result = HandleCustomDraw(slider, (CustomDrawInfo*)header);
        }
        else if (code == 4294967280u && (nint)GetActiveWindowHandle() == (nint)(nuint)(uint)(*(int*)((nint)slider + 3652)))
        {
            Revalidate((WindowLink*)((nint)slider + 12));
        }
        return result;
    }

    /// <summary>
    /// Stage 1 answers 112. In stage 65537, parts 1 and 3 answer 4 and part 2 answers 4 only if the
    /// thumb was drawn. All other stages and parts answer 0.
    /// </summary>
    internal static int HandleCustomDraw(Slider* slider, CustomDrawInfo* info)
    {
        int result = 0;
        uint stage = (uint)(*(int*)((nint)info + 12));
        switch (stage)
        {
            case 1u:
                result = 112;
                break;
            case 65537u:
                uint part = (uint)(*(int*)((nint)info + 36));
                switch (part)
                {
                    case 1u:
                    case 3u:
                        result = 4;
                        break;
                    case 2u:
                        // Thumb drawing is attempted only when the handle at info offset 16 is
                        // nonzero. It uses the rectangle at info offset 20.
                        if (*(int*)((nint)info + 16) != 0 && DrawThumb(slider, *(int*)((nint)info + 16), (Rect*)((nint)info + 20)))
                        {
                            result = 4;
                        }
                        break;
                }
                break;
        }
        return result;
    }

    internal static void UseHorizontalLayout(Slider* slider)
    {
        SetHorizontalLayout((Slider.State*)((nint)slider + 1724));
    }

    internal static void UseVerticalLayout(Slider* slider)
    {
        SetVerticalLayout((Slider.State*)((nint)slider + 1724));
    }

    /// <summary>
    /// Compares the incoming settings words (index n at byte n·4) with GetSetting for the same
    /// index, and does nothing unless the style is active.
    /// </summary>
    internal static void ApplySettings(Slider* slider, uint* settings)
    {
        if (IsActive((ControlStyle*)((nint)slider + 1720)))
        {
            bool styleChanged = false;
            // Setting 1 changing is the base layout change. It also feeds the style decision for
            // framed and plain styles.
            bool layoutChanged = *(int*)((nint)settings + 4) != (int)GetSetting(slider, 1u);
            // Themed styles depend on settings 4 to 6, framed styles on settings 1 and 2, and all
            // others on setting 1 alone.
            if (IsThemed((ControlStyle*)((nint)slider + 1720)))
            {
                if (*(int*)((nint)settings + 16) != (int)GetSetting(slider, 4u) || *(int*)((nint)settings + 20) != (int)GetSetting(slider, 5u) || *(int*)((nint)settings + 24) != (int)GetSetting(slider, 6u))
                {
                    styleChanged = true;
                }
            }
            else if (IsFramed((ControlStyle*)((nint)slider + 1720)))
            {
                if (layoutChanged || *(int*)((nint)settings + 8) != (int)GetSetting(slider, 2u))
                {
                    styleChanged = true;
                }
            }
            else
            {
                styleChanged = layoutChanged;
            }
            // Settings 7 and 8 are folded in only after the style decision, so they affect the
            // image at offset 3656 and the relayout, never the other two images.
            layoutChanged = layoutChanged || *(int*)((nint)settings + 28) != (int)GetSetting(slider, 7u) || *(int*)((nint)settings + 32) != (int)GetSetting(slider, 8u);
            if (styleChanged || layoutChanged)
            {
                ReleaseCachedImage((CachedImage**)((nint)slider + 3656));
            }
            // The images at offsets 3660 and 3664 are dropped on a style change or when setting 0
            // differs.
            if (styleChanged || *(int*)settings != (int)GetSetting(slider, 0u))
            {
                ReleaseCachedImage((CachedImage**)((nint)slider + 3660));
                ReleaseCachedImage((CachedImage**)((nint)slider + 3664));
            }
            // Runs on every call while active, with relayout requested only when a layout setting
            // changed.
            UpdateView(slider, layoutChanged);
        }
    }

    internal static void SetDirty(DrawContext.Flags* flags)
    {
        *(int*)flags = *(int*)flags | 1;
    }

    internal static void ClearDirty(DrawContext.Flags* flags)
    {
        *(int*)flags = *(int*)flags & -2;
    }

    internal static DrawContext.Flags* InitContextFlags(DrawContext.Flags* flags)
    {
        *(int*)flags = 0;
        return flags;
    }

    /// <summary>
    /// Passes the buffer pointer stored at context offset 48 only when IsBufferReady approves it,
    /// and null otherwise.
    /// </summary>
    internal static uint RenderCurrent(DrawContext* context, int mode)
    {
        void* buffer;
        if (IsBufferReady(context))
        {
            buffer = (void*)*(int*)((nint)context + 48);
        }
        else
        {
            buffer = null;
        }
        return Render(context, buffer, mode);
    }

    /// <summary>
    /// Advances the step in place and returns the new value. IncrementDepth, DecrementDepth and
    /// IncrementPhase follow the same rule.
    /// </summary>
    internal static DrawContext.Step NextStep(DrawContext.Step* step)
    {
        *step = *step + 1;
        return *step;
    }

    /// <summary>
    /// Zeroes the whole 112-byte context: the ints at offsets 0, 4, 48, 52 and 56, the flag word at
    /// 8, the 36 bytes at 12 and the 52 bytes at 60. It returns the pointer for chaining.
    /// </summary>
    internal static DrawContext* InitContext(DrawContext* context)
    {
        *(int*)context = 0;
        *(int*)((nint)context + 4) = 0;
        InitContextFlags((DrawContext.Flags*)((nint)context + 8));
        *(int*)((nint)context + 48) = 0;
        *(int*)((nint)context + 52) = 0;
        *(int*)((nint)context + 56) = 0;
        FillBytes((void*)((nint)context + 12), 0, 36u);
        FillBytes((void*)((nint)context + 60), 0, 52u);
        return context;
    }

    /// <summary>
    /// Acts only when a handle is stored at offset 4. The selection is released before the handle
    /// is deleted. The handle and the 36 bytes at offset 12 are then zeroed, and the buffer fields
    /// are left as they are.
    /// </summary>
    internal static void ReleaseContext(DrawContext* context)
    {
        if (*(int*)((nint)context + 4) != 0)
        {
            ReleaseSelection(context);
            DeleteHandle(*(int*)((nint)context + 4));
            *(int*)((nint)context + 4) = 0;
            FillBytes((void*)((nint)context + 12), 0, 36u);
        }
    }

    internal static Depth IncrementDepth(Depth* depth)
    {
        *depth = *depth + 1;
        return *depth;
    }

    internal static Depth DecrementDepth(Depth* depth)
    {
        *depth = *depth - 1;
        return *depth;
    }

    internal static Phase IncrementPhase(Phase* phase)
    {
        *phase = *phase + 1;
        return *phase;
    }

    /// <summary>
    /// Writes value / scale as decimal text with DecimalSeparator before the remainder, and returns
    /// the character count without the terminator. Example: -1234 with scale 100 gives "-12.34"
    /// (6). 105 gives "1.05", and 100 gives "1" or, when keepTrailingZeros is set, "1.00".
    /// </summary>
    internal static int FormatFixedPoint(int value, char* buffer, int scale, [MarshalAs(UnmanagedType.U1)] bool keepTrailingZeros)
    {
        char* cursor = buffer;
        char* start;
        bool separatorWritten = false;
        if (value < 0)
        {
            value = -value;
            *cursor = '-';
            cursor++;
        }
        int whole = value / scale;
        start = cursor;
        // Digits come out least significant first, so the reversal below puts them in reading
        // order. A zero whole part still emits one "0".
        do
        {
            *cursor = (char)(whole % 10 + '0');
            cursor++;
            whole = whole / 10;
        } while (whole > 0);
        *cursor = '\0';
        for (char* left = start, right = cursor - 1; left < right; left++, right--)
        {
            char swap = *left;
            *left = *right;
            *right = swap;
        }
        // With a scale of 1 there is no fraction. A zero remainder is skipped entirely unless
        // trailing zeros are kept.
        if (scale > 1)
        {
            value = value % scale;
            if (value != 0 || keepTrailingZeros)
            {
                // Emits the leading zeros of the fraction. It divides scale by 10 until the scale
                // no longer exceeds the remainder. For a remainder of 5 with scale 100, one "0" is
                // written before the "5".
                while (true)
                {
                    scale = scale / 10;
                    if (scale <= value)
                    {
                        break;
                    }
                    if (!separatorWritten)
                    {
                        *cursor = DecimalSeparator;
                        cursor++;
                        separatorWritten = true;
                    }
                    *cursor = '0';
                    cursor++;
                }
                *cursor = '\0';
                if (value != 0)
                {
                    if (!separatorWritten)
                    {
                        *cursor = DecimalSeparator;
                        cursor++;
                    }
                    start = cursor;
                    do
                    {
                        *cursor = (char)(value % 10 + '0');
                        cursor++;
                        value = value / 10;
                    } while (value > 0);
                    *cursor = '\0';
                    for (char* left = start, right = cursor - 1; left < right; left++, right--)
                    {
                        char swap = *left;
                        *left = *right;
                        *right = swap;
                    }
                }
                // Removes trailing zeros, so "1.20" becomes "1.2". The check on the separator
                // keeps the cursor at the new end of the text.
                if (!keepTrailingZeros)
                {
                    cursor--;
                    while (*cursor == '0')
                    {
                        *cursor = '\0';
                        cursor--;
                    }
                    if (*cursor != DecimalSeparator)
                    {
                        cursor++;
                    }
                    *cursor = '\0';
                }
            }
        }
        // This count measures from the start of the buffer, so it includes the minus sign.
        return (int)(cursor - buffer);
    }

    /// <summary>
    /// Parses text into hundredths and returns 1 on success, 0 for blank text and -1 for bad text.
    /// Example: "12.345" gives 1234, truncated rather than rounded. With allowNegative, "-0.5"
    /// gives -50. Every failure writes 0 to result.
    /// </summary>
    internal static int ParseFixedPoint(char* text, int* result, [MarshalAs(UnmanagedType.U1)] bool allowNegative)
    {
        char* cursor = text;
        char* fraction = null;
        int value = 0;
        int status = 0;
        bool negative = false;
        while (*cursor == ' ')
        {
            cursor++;
        }
        // Text that is empty or all spaces leaves status 0 with a result of 0.
        if (*cursor == '\0')
        {
        }
        else if (*cursor == DecimalSeparator)
        {
            status = -1;
        }
        else
        {
            status = 1;
            // A leading '-' is skipped only when negatives are allowed. Otherwise it fails the
            // digit check and the text is rejected.
            int skip = *cursor == '-' && allowNegative ? 1 : 0;
            for (char* scan = cursor + skip; *scan != '\0'; scan++)
            {
                // Only the first separator starts the fraction. A second one fails the digit test,
                // so "1.2.3" returns -1.
                if (*scan == DecimalSeparator && fraction == null)
                {
                    fraction = scan + 1;
                }
                else if (*scan < '0' || *scan > '9')
                {
                    status = -1;
                    break;
                }
            }
            if (status > 0)
            {
                // ParseInt stops at the separator, so only the whole part is read here and then
                // scaled to hundredths.
                value = ParseInt(cursor) * 100;
                // The leading '-' test catches "-0.x", where ParseInt returns 0 and the sign would
                // otherwise be lost.
                if (value < 0 || *cursor == '-')
                {
                    value = -value;
                    negative = true;
                }
                // At most two fraction digits are used, as tenths·10 plus hundredths. A lone digit
                // such as "1.5" adds 50.
                if (fraction != null && *fraction != '\0')
                {
                    cursor = fraction;
                    value = value + (*cursor - '0') * 10;
                    cursor++;
                    if (*cursor != '\0')
                    {
                        value = value + (*cursor - '0');
                    }
                }
            }
        }
        *result = negative ? -value : value;
        return status;
    }

    /// <summary>
    /// Skips spaces, newlines and tabs, accepts one '+' or '-', then reads digits up to the first
    /// non-digit. Text with no digits gives 0.
    /// </summary>
    internal static int ParseInt(char* text)
    {
        char* cursor = text;
        int value = 0;
        bool negative = false;
        while (*cursor == ' ' || *cursor == '\n' || *cursor == '\t')
        {
            cursor++;
        }
        if (*cursor == '+')
        {
            cursor++;
        }
        else if (*cursor == '-')
        {
            negative = true;
            cursor++;
        }
        while (*cursor >= '0' && *cursor <= '9')
        {
            value = value * 10 + (*cursor - '0');
            cursor++;
        }
        return negative ? -value : value;
    }

    /// <summary>
    /// Caches the thread's last error code in LastError as well as returning it.
    /// </summary>
    internal static uint FetchLastError()
    {
        LastError = GetLastErrorCode();
        uint error = LastError;
        return error;
    }

    /// <summary>
    /// Lowercases ASCII A to Z in place and leaves all other characters as they are. A null pointer
    /// is ignored.
    /// </summary>
    internal static void ToLowerAscii(char* text)
    {
        if (text != null)
        {
            for (; *text != '\0'; text++)
            {
                if (*text >= 'A' && *text <= 'Z')
                {
                    *text = (char)(*text + 32);
                }
            }
        }
    }

    /// <summary>
    /// Blends each of the three low bytes separately: first·weight + second·(total − weight),
    /// divided by total and rounded to nearest. The top byte of the result is 0. Example: 0x0000FF
    /// with 0 at weight 1, total 2 gives (255 + 0 + 1) / 2 = 128, which is 0x80.
    /// </summary>
    internal static uint BlendColors(uint first, uint second, uint weight, uint total)
    {
        uint firstRed = (byte)(first & 255u);
        uint firstGreen = (byte)((ushort)first >> 8 & 255);
        uint firstBlue = (byte)(first >> 16 & 255u);
        uint secondRed = (byte)(second & 255u);
        uint secondGreen = (byte)((ushort)second >> 8 & 255);
        uint secondBlue = (byte)(second >> 16 & 255u);
        // Adding half of total before the division rounds to nearest instead of truncating. A
        // weight of 0 yields the second color and a weight equal to total yields the first.
        uint rounding = total / 2u;
        uint remainder = total - weight;
        uint blended = (byte)((firstRed * weight + secondRed * remainder + rounding) / total)
            | (uint)(byte)((firstGreen * weight + secondGreen * remainder + rounding) / total) << 8
            | (uint)(byte)((firstBlue * weight + secondBlue * remainder + rounding) / total) << 16;
        return blended;
    }
}
