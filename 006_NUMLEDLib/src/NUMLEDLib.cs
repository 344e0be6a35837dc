/*
 * Declares the .NET view of a COM ActiveX control that shows a number or text in LED style, so
 * managed code can create it, change how it looks and receive its input events. Calls go from C#
 * through NumLED or _DNumLED to NumLEDClass, whose extern members the runtime forwards to the COM
 * object as IDispatch calls keyed by DispId. Events flow the other way: the control calls the
 * _DNumLEDEvents dispatch interface on a sink object, and _DNumLEDEvents_SinkHelper passes each
 * call to the one delegate stored for that event, if there is one. The enums name the integer
 * values that the bevel, alignment and display-mode properties carry. The sink's forwarding is the
 * only managed logic here; every other member is a declaration.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Reflection;

namespace NUMLEDLib
{
    /// <summary>
    /// DefaultMember points to _Value, the DispId 0 property.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("A68A1581-4572-11D0-B597-00A024A54A93"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), DefaultMember("_Value")]
    public interface _DNumLED
    {
        /// <summary>
        /// A negative DispId is one of the reserved standard IDs that OLE defines for stock
        /// members. The runtime supplies the body and routes the call through IDispatch to the
        /// control.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();

        /// <summary>
        /// The FHidden flag hides this member from type browsers, but it can still be called
        /// through DispId 200.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(200), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.IUnknown)]
        object GetClass();

        /// <summary>
        /// Members are bound by DispId, not by their order or name. Reordering members here does no
        /// harm, but changing a DispId sends the call to a different member of the control.
        /// </summary>
        [DispId(34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Redraw();

        [DispId(35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RedrawStatic();

        [DispId(33), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ShowPropertyPage();

        /// <summary>
        /// Count-like settings are declared short, a 16-bit integer, so only values from -32768 to
        /// 32767 can be passed.
        /// </summary>
        [DispId(1)]
        short Digits { get; set; }

        [DispId(2)]
        short Decimals { get; set; }

        /// <summary>
        /// Colors are 32-bit unsigned values, so a color held as a negative int elsewhere has to be
        /// cast to uint before it is assigned.
        /// </summary>
        [DispId(-501)]
        uint BackColor { get; set; }

        /// <summary>
        /// Typed as stdole.StdPicture, so the project must reference the stdole interop assembly.
        /// The value crosses as a COM picture object, not as a managed image type.
        /// </summary>
        [DispId(3)]
        stdole.StdPicture BackPicture { get; set; }

        /// <summary>
        /// Enum properties travel as their underlying int. An int outside the three named values
        /// can still be cast and assigned, and it is passed on unchanged.
        /// </summary>
        [DispId(4)]
        enumBevelStyle BevelInner { get; set; }

        [DispId(5)]
        enumBevelStyle BevelOuter { get; set; }

        [DispId(6)]
        uint OnColor { get; set; }

        [DispId(7)]
        uint OffColor { get; set; }

        /// <summary>
        /// Value (DispId 8) and _Value (DispId 0) are separate dispatch members. A late-bound
        /// caller that names no member reaches DispId 0, not this one.
        /// </summary>
        [DispId(8)]
        double Value { get; set; }

        /// <summary>
        /// DispId 0 makes this the member an IDispatch caller gets when it asks for the object's
        /// value without naming a property.
        /// </summary>
        [DispId(0)]
        double _Value { get; set; }

        [DispId(9)]
        short BevelWidth { get; set; }

        [DispId(10)]
        short BorderWidth { get; set; }

        [DispId(11)]
        bool LeadingZeros { get; set; }

        [DispId(12)]
        short SpacingHorizontal { get; set; }

        [DispId(13)]
        short SpacingVertical { get; set; }

        [DispId(14)]
        bool FixedDecimal { get; set; }

        [DispId(15)]
        short ItalicsOffset { get; set; }

        [DispId(16)]
        short SegmentWidth { get; set; }

        [DispId(17)]
        short SegmentSeparation { get; set; }

        [DispId(18)]
        bool LeadingOneDigit { get; set; }

        [DispId(19)]
        enumDisplayMode DisplayMode { get; set; }

        [DispId(20)]
        short DecimalSize { get; set; }

        [DispId(21)]
        short DecimalPosition { get; set; }

        [DispId(22)]
        bool LeadingPlusMinus { get; set; }

        /// <summary>
        /// Marshaled as a BSTR, the default form for strings on a dispatch interface.
        /// </summary>
        [DispId(23)]
        string AlphaNumeric { get; set; }

        [DispId(24)]
        bool Outline { get; set; }

        [DispId(25)]
        enumAlignStyle OutlineAlign { get; set; }

        [DispId(26)]
        uint OutlineColor { get; set; }

        [DispId(27)]
        string OutlineTitle { get; set; }

        [DispId(28)]
        short OutlineWidth { get; set; }

        [DispId(29)]
        bool SingleBuffer { get; set; }

        [DispId(30)]
        bool FocusOutline { get; set; }

        [DispId(-515)]
        int hWnd { get; set; }

        [DispId(-514)]
        bool Enabled { get; set; }

        [DispId(31)]
        string Configuration { get; set; }

        [DispId(32)]
        bool AutoRedraw { get; set; }
    }

    /// <summary>
    /// The coclass interface: what NumLEDClass is used through, the control's properties and its
    /// events.
    /// </summary>
    [ComImport, Guid("A68A1581-4572-11D0-B597-00A024A54A93"), CoClass(typeof(NumLEDClass))]
    public interface NumLED : _DNumLED, _DNumLEDEvents_Event
    {
    }

    /// <summary>
    /// Managed event surface for the control. ComVisible(false) keeps it out of what COM sees. It
    /// uses the delegate types declared in this namespace rather than the dispatch interface, and
    /// NumLED inherits it so code holding that interface can attach handlers with +=.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DNumLEDEvents_Event
    {
        /// <summary>
        /// Each event matches a method of _DNumLEDEvents and a delegate field on the sink helper by
        /// name and signature, so all three must change together.
        /// </summary>
        event _DNumLEDEvents_ClickEventHandler Click;

        event _DNumLEDEvents_DblClickEventHandler DblClick;

        event _DNumLEDEvents_KeyDownEventHandler KeyDown;

        event _DNumLEDEvents_KeyPressEventHandler KeyPress;

        event _DNumLEDEvents_KeyUpEventHandler KeyUp;

        event _DNumLEDEvents_MouseDownEventHandler MouseDown;

        event _DNumLEDEvents_MouseMoveEventHandler MouseMove;

        event _DNumLEDEvents_MouseUpEventHandler MouseUp;
    }

    /// <summary>
    /// The delegates are ComVisible(false): they exist only for managed subscribers and are not
    /// exported to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DNumLEDEvents_ClickEventHandler();

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_DblClickEventHandler();

    /// <summary>
    /// Outgoing interface that the control calls on a sink, through IDispatch, using the DispIds
    /// below. ComSourceInterfaces on NumLEDClass names it as the control's event source.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("A68A1582-4572-11D0-B597-00A024A54A93"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DNumLEDEvents
    {
        /// <summary>
        /// DispIds -600 to -607 are reserved standard IDs for stock events. Calls arrive by DispId,
        /// so the DispId, not the method name, decides which sink method runs.
        /// </summary>
        [DispId(-600), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Click();
        [DispId(-601), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DblClick();
        /// <summary>
        /// KeyCode is passed by reference, so a sink can change it and the new value goes back to
        /// the control. Shift goes one way only.
        /// </summary>
        [DispId(-602), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyDown(ref short KeyCode, short Shift);
        /// <summary>
        /// KeyAscii is also passed by reference, so the sink can rewrite it.
        /// </summary>
        [DispId(-603), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyPress(ref short KeyAscii);
        [DispId(-604), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyUp(ref short KeyCode, short Shift);
        /// <summary>
        /// Coordinates are 32-bit ints aliased to the stdole pixel position types. Type browsers
        /// show them as OLE_XPOS_PIXELS and OLE_YPOS_PIXELS, but in managed code they stay plain
        /// ints.
        /// </summary>
        [DispId(-605), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseDown(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-606), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseMove(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseUp(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    }

    /// <summary>
    /// Implements the outgoing dispatch interface and is the object the control calls.
    /// ClassInterfaceType.None means COM sees only _DNumLEDEvents on it, with no generated class
    /// interface. It holds one delegate per event: when a call arrives it checks the matching field
    /// and invokes that delegate with the same arguments.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class _DNumLEDEvents_SinkHelper : _DNumLEDEvents
    {
        /// <summary>
        /// These are public fields, so code outside the class can set or clear each handler
        /// directly. Each holds one delegate reference, which may itself be multicast.
        /// </summary>
        public _DNumLEDEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DNumLEDEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DNumLEDEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DNumLEDEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _DNumLEDEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DNumLEDEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DNumLEDEvents_DblClickEventHandler m_DblClickDelegate;
        public _DNumLEDEvents_ClickEventHandler m_ClickDelegate;
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly can create a sink. Every handler starts null, so
        /// every incoming event does nothing until a delegate is stored.
        /// </summary>
        internal _DNumLEDEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_MouseUpDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_ClickDelegate = null;
        }

        /// <summary>
        /// If no delegate is stored, the method returns normally and does nothing, so the control's
        /// call completes the same way whether or not anyone listens.
        /// </summary>
        public void Click()
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate();
            }
        }

        public void DblClick()
        {
            if (this.m_DblClickDelegate != null)
            {
                this.m_DblClickDelegate();
            }
        }

        /// <summary>
        /// KeyCode is forwarded by reference. If the handler sets it to 0, the caller of this
        /// method gets 0 back in KeyCode when it returns.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
            }
        }

        /// <summary>
        /// The same ref pass-through applies here: a handler that changes KeyAscii from 97 to 65
        /// makes this method return 65 in KeyAscii to its caller.
        /// </summary>
        public void KeyPress(ref short KeyAscii)
        {
            if (this.m_KeyPressDelegate != null)
            {
                this.m_KeyPressDelegate(ref KeyAscii);
            }
        }

        public void KeyUp(ref short KeyCode, short Shift)
        {
            if (this.m_KeyUpDelegate != null)
            {
                this.m_KeyUpDelegate(ref KeyCode, Shift);
            }
        }

        /// <summary>
        /// Arguments are passed through unchanged. For a press at pixel (10, 20), the delegate
        /// receives x = 10 and y = 20 with the same Button and Shift codes.
        /// </summary>
        public void MouseDown(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(Button, Shift, x, y);
            }
        }

        /// <summary>
        /// Each move costs a null check and, when a handler is set, a synchronous delegate call on
        /// the same thread that made this call.
        /// </summary>
        public void MouseMove(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(Button, Shift, x, y);
            }
        }

        public void MouseUp(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(Button, Shift, x, y);
            }
        }
    }

    /// <summary>
    /// Handlers receive KeyCode by reference so they can rewrite it. This matches the ref parameter
    /// on the sink and on the event interface.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DNumLEDEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_KeyPressEventHandler(ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

    /// <summary>
    /// x and y keep the ComAliasName markers of the dispatch interface, so this signature matches
    /// _DNumLEDEvents.MouseDown exactly.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DNumLEDEvents_MouseDownEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_MouseMoveEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_MouseUpEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    /// <summary>
    /// The values are implicit: AlignLeft = 0, AlignRight = 1, AlignCenter = 2. These integers are
    /// what OutlineAlign passes to the control, so reordering the members changes what the control
    /// receives.
    /// </summary>
    public enum enumAlignStyle
    {
        AlignLeft,
        AlignRight,
        AlignCenter
    }

    /// <summary>
    /// NoBevel = 0, BevelRaised = 1 and BevelLowered = 2 are the values that BevelInner and
    /// BevelOuter send. The order of the members has to be kept.
    /// </summary>
    public enum enumBevelStyle
    {
        NoBevel,
        BevelRaised,
        BevelLowered
    }

    /// <summary>
    /// Numeric = 0 and Alpha_Numeric = 1 are the integers that DisplayMode sends to the control.
    /// </summary>
    public enum enumDisplayMode
    {
        Numeric,
        Alpha_Numeric
    }

    [ComImport, TypeLibType(TypeLibTypeFlags.FControl | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FCanCreate), Guid("A68A1583-4572-11D0-B597-00A024A54A93"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("NUMLEDLib._DNumLEDEvents\0\0"), DefaultMember("_Value")]
    public partial class NumLEDClass : _DNumLED, NumLED, _DNumLEDEvents_Event
    {
        /// <summary>
        /// Every member of this class is extern, and the runtime supplies its body. Creating
        /// NumLEDClass, or calling new NumLED() through the CoClass link, makes the runtime create
        /// the COM control and wrap it, and each call is forwarded through that wrapper. The class
        /// is flagged as a licensed, creatable control. Because ClassInterfaceType.None is set, it
        /// exposes no class interface of its own, only _DNumLED, NumLED and the event interface.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();

        [DispId(200), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetClass();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(34)]
        public virtual extern void Redraw();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(35)]
        public virtual extern void RedrawStatic();

        [DispId(33), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ShowPropertyPage();

        /// <summary>
        /// Each accessor has its own MethodImpl mark, because the get and the set are separate
        /// runtime-implemented calls to the control.
        /// </summary>
        [DispId(1)]
        public virtual extern short Digits { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(2)]
        public virtual extern short Decimals { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(-501)]
        public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(3)]
        public virtual extern stdole.StdPicture BackPicture { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(4)]
        public virtual extern enumBevelStyle BevelInner { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(5)]
        public virtual extern enumBevelStyle BevelOuter { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(6)]
        public virtual extern uint OnColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(7)]
        public virtual extern uint OffColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        /// <summary>
        /// The DispIds here must equal those on _DNumLED, because calls through either type have to
        /// reach the same dispatch members.
        /// </summary>
        [DispId(8)]
        public virtual extern double Value { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        /// <summary>
        /// DispId 0 here matches the DefaultMember("_Value") attribute on the class.
        /// </summary>
        [DispId(0)]
        public virtual extern double _Value { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(9)]
        public virtual extern short BevelWidth { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(10)]
        public virtual extern short BorderWidth { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(11)]
        public virtual extern bool LeadingZeros { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(12)]
        public virtual extern short SpacingHorizontal { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(13)]
        public virtual extern short SpacingVertical { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(14)]
        public virtual extern bool FixedDecimal { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(15)]
        public virtual extern short ItalicsOffset { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(16)]
        public virtual extern short SegmentWidth { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(17)]
        public virtual extern short SegmentSeparation { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(18)]
        public virtual extern bool LeadingOneDigit { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(19)]
        public virtual extern enumDisplayMode DisplayMode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(20)]
        public virtual extern short DecimalSize { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(21)]
        public virtual extern short DecimalPosition { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(22)]
        public virtual extern bool LeadingPlusMinus { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        /// <summary>
        /// Marshaled as a BSTR, like the other string properties of this class.
        /// </summary>
        [DispId(23)]
        public virtual extern string AlphaNumeric { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(24)]
        public virtual extern bool Outline { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(25)]
        public virtual extern enumAlignStyle OutlineAlign { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(26)]
        public virtual extern uint OutlineColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(27)]
        public virtual extern string OutlineTitle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(28)]
        public virtual extern short OutlineWidth { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(29)]
        public virtual extern bool SingleBuffer { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(30)]
        public virtual extern bool FocusOutline { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(-515)]
        public virtual extern int hWnd { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(31)]
        public virtual extern string Configuration { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(32)]
        public virtual extern bool AutoRedraw { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        /// <summary>
        /// Each event uses the delegate type whose signature mirrors the _DNumLEDEvents method of
        /// the same name, which the sink helper forwards to its stored delegate.
        /// </summary>
        public virtual extern event _DNumLEDEvents_ClickEventHandler Click;

        public virtual extern event _DNumLEDEvents_DblClickEventHandler DblClick;

        public virtual extern event _DNumLEDEvents_KeyDownEventHandler KeyDown;

        public virtual extern event _DNumLEDEvents_KeyPressEventHandler KeyPress;

        public virtual extern event _DNumLEDEvents_KeyUpEventHandler KeyUp;

        public virtual extern event _DNumLEDEvents_MouseDownEventHandler MouseDown;

        public virtual extern event _DNumLEDEvents_MouseMoveEventHandler MouseMove;

        public virtual extern event _DNumLEDEvents_MouseUpEventHandler MouseUp;
    }
}
