/*
 * Hosts a COM ActiveX control in Windows Forms through AxHost and exposes its dispatch properties,
 * methods and events as .NET members. The base constructor gets the class id, and AttachInterfaces
 * stores the created control's _DNumLED interface in ocx. CreateSink then connects an
 * AxNumLEDEventMulticaster to the control's _DNumLEDEvents connection point. Almost every property
 * and method forwards straight to ocx and throws InvalidActiveXStateException while ocx is null,
 * but BackColor and Enabled fall back to the base control instead. Events flow back the other way:
 * the control calls the multicaster, which wraps the arguments and calls the internal RaiseOn
 * methods that fire the public events.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
namespace AxNUMLEDLib
{
	/// <summary>
	/// DefaultProperty makes _Value the property a designer selects first. The class id in
	/// ClsidAttribute must match the string the constructor passes to AxHost, so change both
	/// together.
	/// </summary>
	[DefaultProperty("_Value")]
	[System.Windows.Forms.AxHost.ClsidAttribute("{a68a1583-4572-11d0-b597-00a024a54a93}")]
	[DesignTimeVisible(true)]
	public class AxNumLED : System.Windows.Forms.AxHost
	{
		/// <summary>
		/// The control's dispatch interface, set only in AttachInterfaces. It is null before the
		/// control is created, and it stays null if the cast there fails because that exception is
		/// swallowed. Every member guarded by a null check on it then throws
		/// InvalidActiveXStateException.
		/// </summary>
		private NUMLEDLib._DNumLED ocx;

		/// <summary>
		/// Passes the class id that AxHost uses to create the control. The about-box delegate sends
		/// AxHost's about-box request to AboutBox, which needs ocx, so that request throws until
		/// the control is attached.
		/// </summary>
		public AxNumLED() : base("a68a1583-4572-11d0-b597-00a024a54a93")
		{
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}

		/// <summary>
		/// Hidden serialization stops the designer from writing this value into generated code.
		/// Both accessors forward to ocx with no range check of their own, so any limits on the
		/// short value are enforced by the control, if at all. The name and the get-or-set kind
		/// passed to the exception identify which access failed.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
		public virtual short Digits
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Digits", ActiveXInvokeKind.PropertyGet);
				return ocx.Digits;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Digits", ActiveXInvokeKind.PropertySet);
				ocx.Digits = value;
			}
		}

		/// <summary>
		/// Forwarded unchanged, like Digits. A value set before the control exists is not stored
		/// for later; the setter throws instead.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
		public virtual short Decimals
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Decimals", ActiveXInvokeKind.PropertyGet);
				return ocx.Decimals;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Decimals", ActiveXInvokeKind.PropertySet);
				ocx.Decimals = value;
			}
		}

        /// <summary>
        /// Overrides the base property so that it works with or without a live control. The getter
        /// reads the control only when ocx exists and PropsValid reports that the properties are
        /// usable; otherwise it returns the base value. The setter stores the value in the base
        /// first and forwards it only when ocx exists, so setting it early does not throw.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [DispId(-501)]
		[BrowsableAttribute(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override System.Drawing.Color BackColor
		{
			get
			{
				// The control's color is an OLE color held as a uint, as the ComAliasName states;
				// GetColorFromOleColor turns it back into a System.Drawing.Color.
				if (ocx != null && PropsValid()) return GetColorFromOleColor(ocx.BackColor);
				return base.BackColor;
			}
			set
			{
				base.BackColor = value;
				if (ocx != null) ocx.BackColor = GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Converts between System.Drawing.Image and the COM picture object with AxHost's picture
		/// helpers. The setter casts the helper's result to stdole.StdPicture because the control's
		/// property has that type.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.StdPicture")]
		[DispId(3)]
		public virtual System.Drawing.Image BackPicture
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BackPicture", ActiveXInvokeKind.PropertyGet);
				return GetPictureFromIPicture(ocx.BackPicture);
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BackPicture", ActiveXInvokeKind.PropertySet);
				ocx.BackPicture = (stdole.StdPicture)GetIPictureFromPicture(value);
			}
		}

        /// <summary>
        /// NUMLEDLib enum values pass through as they are. An integer cast to the enum is not
        /// checked here against the values the type library defines.
        /// </summary>
        [DispId(4)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual NUMLEDLib.enumBevelStyle BevelInner
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BevelInner", ActiveXInvokeKind.PropertyGet);
				return ocx.BevelInner;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BevelInner", ActiveXInvokeKind.PropertySet);
				ocx.BevelInner = value;
			}
		}

        [DispId(5)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual NUMLEDLib.enumBevelStyle BevelOuter
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BevelOuter", ActiveXInvokeKind.PropertyGet);
				return ocx.BevelOuter;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BevelOuter", ActiveXInvokeKind.PropertySet);
				ocx.BevelOuter = value;
			}
		}

        /// <summary>
        /// Unlike BackColor, this property and the other color properties have no base fallback.
        /// They convert with the OLE color helpers and throw when ocx is null.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [DispId(6)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color OnColor
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OnColor", ActiveXInvokeKind.PropertyGet);
				return GetColorFromOleColor(ocx.OnColor);
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OnColor", ActiveXInvokeKind.PropertySet);
				ocx.OnColor = GetOleColorFromColor(value);
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
		[DispId(7)]
		public virtual System.Drawing.Color OffColor
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OffColor", ActiveXInvokeKind.PropertyGet);
				return GetColorFromOleColor(ocx.OffColor);
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OffColor", ActiveXInvokeKind.PropertySet);
				ocx.OffColor = GetOleColorFromColor(value);
			}
		}

        /// <summary>
        /// A double forwarded unchanged; this wrapper does no formatting or rounding.
        /// </summary>
        [DispId(8)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double Value
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Value", ActiveXInvokeKind.PropertyGet);
				return ocx.Value;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Value", ActiveXInvokeKind.PropertySet);
				ocx.Value = value;
			}
		}

        /// <summary>
        /// Bound to DispId 0, the dispatch id COM uses for an object's default value, and named by
        /// DefaultProperty on the class. It reads and writes ocx._Value, which is a separate
        /// interface member from Value, and the wrapper does nothing to link the two.
        /// </summary>
        [DispId(0)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double _Value
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("_Value", ActiveXInvokeKind.PropertyGet);
				return ocx._Value;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("_Value", ActiveXInvokeKind.PropertySet);
				ocx._Value = value;
			}
		}

		/// <summary>
		/// Forwarded short with no check here. Negative or oversized widths reach the control
		/// unchanged.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
		public virtual short BevelWidth
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BevelWidth", ActiveXInvokeKind.PropertyGet);
				return ocx.BevelWidth;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BevelWidth", ActiveXInvokeKind.PropertySet);
				ocx.BevelWidth = value;
			}
		}

        [DispId(10)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short BorderWidth
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BorderWidth", ActiveXInvokeKind.PropertyGet);
				return ocx.BorderWidth;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("BorderWidth", ActiveXInvokeKind.PropertySet);
				ocx.BorderWidth = value;
			}
		}

        /// <summary>
        /// A bool forwarded as is. The interop layer converts it to and from the control's boolean
        /// type.
        /// </summary>
        [DispId(11)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool LeadingZeros
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("LeadingZeros", ActiveXInvokeKind.PropertyGet);
				return ocx.LeadingZeros;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("LeadingZeros", ActiveXInvokeKind.PropertySet);
				ocx.LeadingZeros = value;
			}
		}

        [DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short SpacingHorizontal
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SpacingHorizontal", ActiveXInvokeKind.PropertyGet);
				return ocx.SpacingHorizontal;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SpacingHorizontal", ActiveXInvokeKind.PropertySet);
				ocx.SpacingHorizontal = value;
			}
		}

        [DispId(13)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short SpacingVertical
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SpacingVertical", ActiveXInvokeKind.PropertyGet);
				return ocx.SpacingVertical;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SpacingVertical", ActiveXInvokeKind.PropertySet);
				ocx.SpacingVertical = value;
			}
		}

        [DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FixedDecimal
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("FixedDecimal", ActiveXInvokeKind.PropertyGet);
				return ocx.FixedDecimal;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("FixedDecimal", ActiveXInvokeKind.PropertySet);
				ocx.FixedDecimal = value;
			}
		}

        [DispId(15)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short ItalicsOffset
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("ItalicsOffset", ActiveXInvokeKind.PropertyGet);
				return ocx.ItalicsOffset;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("ItalicsOffset", ActiveXInvokeKind.PropertySet);
				ocx.ItalicsOffset = value;
			}
		}

        [DispId(16)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short SegmentWidth
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SegmentWidth", ActiveXInvokeKind.PropertyGet);
				return ocx.SegmentWidth;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SegmentWidth", ActiveXInvokeKind.PropertySet);
				ocx.SegmentWidth = value;
			}
		}

        [DispId(17)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short SegmentSeparation
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SegmentSeparation", ActiveXInvokeKind.PropertyGet);
				return ocx.SegmentSeparation;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SegmentSeparation", ActiveXInvokeKind.PropertySet);
				ocx.SegmentSeparation = value;
			}
		}

        [DispId(18)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool LeadingOneDigit
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("LeadingOneDigit", ActiveXInvokeKind.PropertyGet);
				return ocx.LeadingOneDigit;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("LeadingOneDigit", ActiveXInvokeKind.PropertySet);
				ocx.LeadingOneDigit = value;
			}
		}

		/// <summary>
		/// The enum is forwarded unchanged, like the bevel styles.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(19)]
        public virtual NUMLEDLib.enumDisplayMode DisplayMode
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("DisplayMode", ActiveXInvokeKind.PropertyGet);
				return ocx.DisplayMode;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("DisplayMode", ActiveXInvokeKind.PropertySet);
				ocx.DisplayMode = value;
			}
		}

        [DispId(20)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short DecimalSize
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("DecimalSize", ActiveXInvokeKind.PropertyGet);
				return ocx.DecimalSize;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("DecimalSize", ActiveXInvokeKind.PropertySet);
				ocx.DecimalSize = value;
			}
		}


        [DispId(21)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short DecimalPosition
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("DecimalPosition", ActiveXInvokeKind.PropertyGet);
				return ocx.DecimalPosition;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("DecimalPosition", ActiveXInvokeKind.PropertySet);
				ocx.DecimalPosition = value;
			}
		}

        [DispId(22)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool LeadingPlusMinus
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("LeadingPlusMinus", ActiveXInvokeKind.PropertyGet);
				return ocx.LeadingPlusMinus;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("LeadingPlusMinus", ActiveXInvokeKind.PropertySet);
				ocx.LeadingPlusMinus = value;
			}
		}

        /// <summary>
        /// The string is passed to the interop call with no check, so null or empty text reaches
        /// the control as it is.
        /// </summary>
        [DispId(23)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AlphaNumeric
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("AlphaNumeric", ActiveXInvokeKind.PropertyGet);
				return ocx.AlphaNumeric;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("AlphaNumeric", ActiveXInvokeKind.PropertySet);
				ocx.AlphaNumeric = value;
			}
		}

        [DispId(24)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Outline
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Outline", ActiveXInvokeKind.PropertyGet);
				return ocx.Outline;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Outline", ActiveXInvokeKind.PropertySet);
				ocx.Outline = value;
			}
		}

        [DispId(25)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual NUMLEDLib.enumAlignStyle OutlineAlign
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineAlign", ActiveXInvokeKind.PropertyGet);
				return ocx.OutlineAlign;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineAlign", ActiveXInvokeKind.PropertySet);
				ocx.OutlineAlign = value;
			}
		}

        /// <summary>
        /// Converts with the OLE color helpers the same way OnColor does.
        /// </summary>
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [DispId(26)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color OutlineColor
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineColor", ActiveXInvokeKind.PropertyGet);
				return GetColorFromOleColor(ocx.OutlineColor);
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineColor", ActiveXInvokeKind.PropertySet);
				ocx.OutlineColor = GetOleColorFromColor(value);
			}
		}

        [DispId(27)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string OutlineTitle
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineTitle", ActiveXInvokeKind.PropertyGet);
				return ocx.OutlineTitle;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineTitle", ActiveXInvokeKind.PropertySet);
				ocx.OutlineTitle = value;
			}
		}

        [DispId(28)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short OutlineWidth
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineWidth", ActiveXInvokeKind.PropertyGet);
				return ocx.OutlineWidth;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("OutlineWidth", ActiveXInvokeKind.PropertySet);
				ocx.OutlineWidth = value;
			}
		}

        [DispId(29)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool SingleBuffer
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SingleBuffer", ActiveXInvokeKind.PropertyGet);
				return ocx.SingleBuffer;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("SingleBuffer", ActiveXInvokeKind.PropertySet);
				ocx.SingleBuffer = value;
			}
		}

        [DispId(30)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FocusOutline
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("FocusOutline", ActiveXInvokeKind.PropertyGet);
				return ocx.FocusOutline;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("FocusOutline", ActiveXInvokeKind.PropertySet);
				ocx.FocusOutline = value;
			}
		}

        /// <summary>
        /// Browsable(false) hides this property from the property grid. The handle is an int, as
        /// the ComAliasName states, not an IntPtr, so callers must convert it where a handle type
        /// is needed. The setter forwards too and is guarded in the same way.
        /// </summary>
        [BrowsableAttribute(false)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-515)]
        public virtual int hWnd
        {
            get
            {
                if ( ocx == null ) throw new InvalidActiveXStateException("hWnd", ActiveXInvokeKind.PropertyGet);
                return ocx.hWnd;
            }
            set
            {
                if ( ocx == null ) throw new InvalidActiveXStateException("hWnd", ActiveXInvokeKind.PropertySet);
                ocx.hWnd = value;
            }

        }

        /// <summary>
        /// Follows the same pattern as BackColor. The setter updates the base before the control,
        /// so disabling the host before attachment works and the base keeps that state. Once ocx
        /// exists and PropsValid allows it, the getter reports the control's own state.
        /// </summary>
        [DispId(-514)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[BrowsableAttribute(true)]
		public override System.Boolean Enabled
		{
			get
			{
				if (ocx != null && PropsValid()) return ocx.Enabled;
				return base.Enabled;
			}
			set
			{
				base.Enabled = value;
				if (ocx != null) ocx.Enabled = value;
			}
		}

        /// <summary>
        /// A string forwarded unchanged. Its format is interpreted only by the control.
        /// </summary>
        [DispId(31)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Configuration
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Configuration", ActiveXInvokeKind.PropertyGet);
				return ocx.Configuration;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("Configuration", ActiveXInvokeKind.PropertySet);
				ocx.Configuration = value;
			}
		}

        [DispId(32)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoRedraw
		{
			get
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("AutoRedraw", ActiveXInvokeKind.PropertyGet);
				return ocx.AutoRedraw;
			}
			set
			{
				if ( ocx == null ) throw new InvalidActiveXStateException("AutoRedraw", ActiveXInvokeKind.PropertySet);
				ocx.AutoRedraw = value;
			}
		}

        /// <summary>
        /// Returns the untyped object the control gives back, so callers must cast it themselves.
        /// </summary>
        public virtual object GetClass()
		{
	        // Methods are guarded like properties, but the exception reports the access as a
	        // MethodInvoke.
	        if ( ocx == null ) throw new InvalidActiveXStateException("GetClass", ActiveXInvokeKind.MethodInvoke);
			return ocx.GetClass();
		}

		/// <summary>
		/// AboutBox
		/// </summary>
        public virtual void AboutBox()
		{
			if ( ocx == null ) throw new InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
            ocx.AboutBox();
		}

		/// <summary>
		/// RedrawStatic
		/// </summary>
        public virtual void RedrawStatic()
		{
			// Forwarded with no arguments. Any redraw work is done by the control.
			if ( ocx == null ) throw new InvalidActiveXStateException("RedrawStatic", ActiveXInvokeKind.MethodInvoke);
            ocx.RedrawStatic();
		}

		/// <summary>
		/// Redraw
		/// </summary>
        public virtual void Redraw()
		{
			if ( ocx == null ) throw new InvalidActiveXStateException("Redraw", ActiveXInvokeKind.MethodInvoke);
            ocx.Redraw();
		}

		/// <summary>
		/// ShowPropertyPage
		/// </summary>
        public virtual void ShowPropertyPage()
		{
			// Forwards the request to the control; whatever it shows is the control's own.
			if ( ocx == null ) throw new InvalidActiveXStateException("ShowPropertyPage", ActiveXInvokeKind.MethodInvoke);
            ocx.ShowPropertyPage();
		}

		/// <summary>
		/// Raised only through the RaiseOn methods below, which the multicaster calls when the
		/// control fires the matching COM event. If CreateSink failed to connect, none of these
		/// events fire.
		/// </summary>
		public event _DNumLEDEvents_MouseUpEventHandler MouseUpEvent;
		
		public event _DNumLEDEvents_MouseMoveEventHandler MouseMoveEvent;
		
		public event _DNumLEDEvents_MouseDownEventHandler MouseDownEvent;
		
		public event _DNumLEDEvents_KeyUpEventHandler KeyUpEvent;
		
		public event _DNumLEDEvents_KeyPressEventHandler KeyPressEvent;
		
		public event _DNumLEDEvents_KeyDownEventHandler KeyDownEvent;
		
		/// <summary>
		/// DblClick and ClickEvent use plain EventHandler, and the multicaster passes
		/// EventArgs.Empty because the control's click calls carry no arguments.
		/// </summary>
		public event EventHandler DblClick;
		
		public event EventHandler ClickEvent;
        
		/// <summary>
		/// Hooks the control's outgoing events to this wrapper. Any exception here is swallowed,
		/// including one from a null ocx, and the wrapper then simply receives no control events.
		/// </summary>
		protected override void CreateSink()
		{
			try 
			{
				// The sink is created before the cookie so that the connection point has a live
				// object to call. If the next line throws, the multicaster exists but is never
				// connected.
				eventMulticaster = new AxNumLEDEventMulticaster(this);
				// Registers the multicaster with ocx's connection point for the _DNumLEDEvents
				// interface. The cookie is kept so that DetachSink can undo the registration.
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(NUMLEDLib._DNumLEDEvents));
			}
			catch(Exception)
			{
			}
		}
		/// <summary>
		/// Disconnects the sink registered by CreateSink. If no cookie was ever made, the null
		/// access is caught here as well, so detaching does nothing.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch(Exception)
			{
			}
		}
		/// <summary>
		/// Asks the created control for its _DNumLED interface. A failed cast is swallowed and ocx
		/// stays null. CreateSink hands ocx to the cookie, so events connect only if this step
		/// succeeded.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
                ocx = (NUMLEDLib._DNumLED)GetOcx();
			}
			catch(Exception)
			{
			}
		}
        /// <summary>
        /// Holds the sink object for as long as this wrapper does.
        /// </summary>
        private AxNumLEDEventMulticaster eventMulticaster;
        /// <summary>
        /// Null until CreateSink succeeds; DetachSink uses it to disconnect.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Each Raise method checks for subscribers and then invokes the event with the sender and
        /// event object it was given. The multicaster passes the AxNumLED itself as the sender.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DNumLEDEvents_MouseUpEvent e)
        {
            if ( MouseUpEvent != null )
                MouseUpEvent(sender, e);
        }
        internal void RaiseOnMouseMoveEvent(object sender, _DNumLEDEvents_MouseMoveEvent e)
        {
            if ( MouseMoveEvent != null )
                MouseMoveEvent(sender, e);
        }
        internal void RaiseOnMouseDownEvent(object sender, _DNumLEDEvents_MouseDownEvent e)
        {
            if ( MouseDownEvent != null )
                MouseDownEvent(sender, e);
        }
        internal void RaiseOnKeyUpEvent(object sender, _DNumLEDEvents_KeyUpEvent e)
        {
            if ( KeyUpEvent != null )
                KeyUpEvent(sender, e);
        }
        /// <summary>
        /// A handler may change e.keyAscii; the multicaster reads that field after this call
        /// returns.
        /// </summary>
        internal void RaiseOnKeyPressEvent(object sender, _DNumLEDEvents_KeyPressEvent e)
        {
            if ( KeyPressEvent != null )
                KeyPressEvent(sender, e);
        }
        internal void RaiseOnKeyDownEvent(object sender, _DNumLEDEvents_KeyDownEvent e)
        {
            if ( KeyDownEvent != null )
                KeyDownEvent(sender, e);
        }
        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if ( DblClick != null )
                DblClick(sender, e);
        }
        /// <summary>
        /// Fires ClickEvent for the control's Click call. The name differs from the inherited Click
        /// event, and the inherited event is not raised here.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if ( ClickEvent != null )
                ClickEvent(sender, e);
        }
    }

	/// <summary>
	/// The handler types for the events that carry arguments. Each receives the matching mutable
	/// event object defined below.
	/// </summary>
	public delegate void _DNumLEDEvents_MouseUpEventHandler(object sender, _DNumLEDEvents_MouseUpEvent e);
	public delegate void _DNumLEDEvents_MouseMoveEventHandler(object sender, _DNumLEDEvents_MouseMoveEvent e);
	public delegate void _DNumLEDEvents_MouseDownEventHandler(object sender, _DNumLEDEvents_MouseDownEvent e);
	public delegate void _DNumLEDEvents_KeyUpEventHandler(object sender, _DNumLEDEvents_KeyUpEvent e);
	public delegate void _DNumLEDEvents_KeyPressEventHandler(object sender, _DNumLEDEvents_KeyPressEvent e);
	public delegate void _DNumLEDEvents_KeyDownEventHandler(object sender, _DNumLEDEvents_KeyDownEvent e);

	/// <summary>
	/// A plain holder with public fields. Mouse arguments are not copied back, so changing these
	/// fields in a handler has no effect on the control.
	/// </summary>
	public class _DNumLEDEvents_MouseUpEvent
	{
		/// <summary>
		/// Button and shift are shorts, and x and y are ints, exactly as the control passes them;
		/// their units and bit meanings come from the control.
		/// </summary>
		public short button;
		public short shift;
		public int x;
		public int y;

		public _DNumLEDEvents_MouseUpEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class _DNumLEDEvents_MouseMoveEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;

		public _DNumLEDEvents_MouseMoveEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class _DNumLEDEvents_MouseDownEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;

		public _DNumLEDEvents_MouseDownEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// Carries a key code that handlers may rewrite. KeyUp copies keyCode back to the control but
	/// does not copy shift back.
	/// </summary>
	public class _DNumLEDEvents_KeyUpEvent
	{
		public short keyCode;
		public short shift;

		public _DNumLEDEvents_KeyUpEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}

	public class _DNumLEDEvents_KeyPressEvent
	{
		/// <summary>
		/// A handler can overwrite this value, and KeyPress copies it back. For example, a handler
		/// that sets keyAscii to 0 when the control passed 65 makes the control receive 0 through
		/// its by-ref argument.
		/// </summary>
		public short keyAscii;

		public _DNumLEDEvents_KeyPressEvent(short keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}

	/// <summary>
	/// Same shape as the KeyUp event object. KeyDown copies only keyCode back to the control.
	/// </summary>
	public class _DNumLEDEvents_KeyDownEvent
	{
		public short keyCode;
		public short shift;

		public _DNumLEDEvents_KeyDownEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}

	/// <summary>
	/// The control's event sink: each _DNumLEDEvents call raises the matching AxNumLED event, with
	/// the AxNumLED as sender. A key code that a handler changes in the event object goes back to
	/// the control through the by-ref argument.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxNumLEDEventMulticaster : NUMLEDLib._DNumLEDEvents
	{
		/// <summary>
		/// The wrapper whose RaiseOn methods this sink calls. It is set once in the constructor.
		/// </summary>
		private AxNumLED parent;

		/// <summary>
		/// Built in CreateSink with the wrapper that owns it. It keeps no other state.
		/// </summary>
		public AxNumLEDEventMulticaster(AxNumLED parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Maps the control's Click call to ClickEvent on the wrapper.
		/// </summary>
		public virtual void Click()
		{
			parent.RaiseOnClickEvent(parent, EventArgs.Empty);
		}

		public virtual void DblClick()
		{
			parent.RaiseOnDblClick(parent, EventArgs.Empty);
		}

		/// <summary>
		/// Wraps the by-ref key code in an event object, lets every handler see it and then writes
		/// the final field value back. If a handler sets keyCode to 0 from 13, the control receives
		/// 0. Because the copy happens once after all handlers have run, the last write wins.
		/// </summary>
		public virtual void KeyDown(ref short KeyCode, short Shift)
		{
			_DNumLEDEvents_KeyDownEvent e = new _DNumLEDEvents_KeyDownEvent(KeyCode, Shift);
			parent.RaiseOnKeyDownEvent(parent, e);
			KeyCode = e.keyCode;
		}

		/// <summary>
		/// Works like KeyDown, with the character code as the only argument.
		/// </summary>
		public virtual void KeyPress(ref short KeyAscii)
		{
			_DNumLEDEvents_KeyPressEvent e = new _DNumLEDEvents_KeyPressEvent(KeyAscii);
			parent.RaiseOnKeyPressEvent(parent, e);
			KeyAscii = e.keyAscii;
		}

		/// <summary>
		/// Shift is taken by value, so only the key code can be changed by handlers.
		/// </summary>
		public virtual void KeyUp(ref short KeyCode, short Shift)
		{
			_DNumLEDEvents_KeyUpEvent e = new _DNumLEDEvents_KeyUpEvent(KeyCode, Shift);
			parent.RaiseOnKeyUpEvent(parent, e);
			KeyCode = e.keyCode;
		}

		/// <summary>
		/// All mouse arguments are by value, so nothing flows back to the control from handlers.
		/// </summary>
		public virtual void MouseDown(short Button, short Shift, int x, int y)
		{
			_DNumLEDEvents_MouseDownEvent e = new _DNumLEDEvents_MouseDownEvent(Button, Shift, x, y);
			parent.RaiseOnMouseDownEvent(parent, e);
		}

		public virtual void MouseMove(short Button, short Shift, int x, int y)
		{
			_DNumLEDEvents_MouseMoveEvent e = new _DNumLEDEvents_MouseMoveEvent(Button, Shift, x, y);
			parent.RaiseOnMouseMoveEvent(parent, e);
		}

		/// <summary>
		/// Matches MouseDown; the wrapper's MouseUpEvent receives the same four values.
		/// </summary>
		public virtual void MouseUp(short Button, short Shift, int x, int y)
		{
			_DNumLEDEvents_MouseUpEvent e = new _DNumLEDEvents_MouseUpEvent(Button, Shift, x, y);
			parent.RaiseOnMouseUpEvent(parent, e);
		}
	}
}
