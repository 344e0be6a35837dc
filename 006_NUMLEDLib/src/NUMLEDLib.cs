using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Reflection;

namespace NUMLEDLib
{
    /// <summary>
    /// DefaultMember points to _Value, which is a member this interface does not declare.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), Guid("A68A1581-4572-11D0-B597-00A024A54A93"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), DefaultMember("_Value")]
    public interface _DNumLED
    {
        /// <summary>
        /// DispId -552 is the standard OLE id for AboutBox, and containers call the method by that
        /// id.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();

        /// <summary>
        /// TypeLibFunc flag 0x40 hides this member from type browsers, but it can still be called
        /// through DispId 200.
        /// </summary>
        [TypeLibFunc((short)0x40), DispId(200), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.IUnknown)]
        object GetClass();

        [DispId(34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Redraw();

        [DispId(35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RedrawStatic();

        [DispId(33), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ShowPropertyPage();
    }

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_ClickEventHandler();

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_DblClickEventHandler();

    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("A68A1582-4572-11D0-B597-00A024A54A93"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DNumLEDEvents
    {
        /// <summary>
        /// The negative DispIds from -600 to -607 are the standard OLE stock event ids, so the host
        /// dispatches these events by number. Renumbering any of them would break event delivery.
        /// </summary>
        [DispId(-600), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Click();
        [DispId(-601), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DblClick();
        [DispId(-602), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyDown(ref short KeyCode, short Shift);
        [DispId(-603), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyPress(ref short KeyAscii);
        [DispId(-604), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyUp(ref short KeyCode, short Shift);
        [DispId(-605), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseDown(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-606), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseMove(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MouseUp(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    }

    /// <summary>
    /// This class is the COM event sink. Because ClassInterfaceType.None is set, the control sees
    /// only the _DNumLEDEvents dispatch interface, and every event arrives through the methods
    /// below.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class _DNumLEDEvents_SinkHelper : _DNumLEDEvents
    {
        /// <summary>
        /// Each field holds the host's handler for one event, and a null field means that event is
        /// dropped silently. The forwarding methods below read the field once per event, so
        /// assigning a new delegate takes effect on the next event the control fires.
        /// </summary>
        public _DNumLEDEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DNumLEDEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DNumLEDEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DNumLEDEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _DNumLEDEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DNumLEDEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DNumLEDEvents_DblClickEventHandler m_DblClickDelegate;
        public _DNumLEDEvents_ClickEventHandler m_ClickDelegate;
        /// <summary>
        /// Starts at 0 and is never changed in this class, so whatever registers the sink with the
        /// control must store the connection cookie here; a zero cookie means no connection was
        /// recorded.
        /// </summary>
        public int m_dwCookie;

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
        /// KeyCode is passed by ref straight through to the handler, so a value the handler writes
        /// back is returned to the control. A handler that sets it to 0 therefore changes the key
        /// code the control sees.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
            }
        }

        /// <summary>
        /// KeyAscii is passed by ref in the same way as KeyCode, so the handler can replace or zero
        /// the character before the control uses it.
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
        /// The ComAliasName attributes mark x and y as OLE pixel positions rather than twips.
        /// Button and Shift are passed through unchanged as short values.
        /// </summary>
        public void MouseDown(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(Button, Shift, x, y);
            }
        }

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

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_KeyPressEventHandler(ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_MouseDownEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_MouseMoveEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DNumLEDEvents_MouseUpEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    /// <summary>
    /// The member order fixes the values at 0, 1 and 2, and these have to line up with what the
    /// control expects, so new members can only be appended at the end.
    /// </summary>
    public enum enumAlignStyle
    {
        AlignLeft,
        AlignRight,
        AlignCenter
    }

    public enum enumBevelStyle
    {
        NoBevel,
        BevelRaised,
        BevelLowered
    }

    /// <summary>
    /// Numeric is 0 and Alpha_Numeric is 1.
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
        /// Each DispId here must match the one on _DNumLED, because calls go to the control by
        /// dispatch id rather than by method name.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();

        [DispId(200), TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetClass();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(34)]
        public virtual extern void Redraw();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(35)]
        public virtual extern void RedrawStatic();

        [DispId(33), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ShowPropertyPage();
    }
}
