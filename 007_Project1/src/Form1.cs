/*
 * Reads a two-byte measurement from a USB board and shows it as a voltage, while a timer keeps
 * sending a one-byte value to the board. On load, the form enumerates devices for a fixed
 * interface GUID and opens device 0 through two USBIO interface objects. It binds the first to
 * pipe 0x81 for continuous reading and the second to pipe 0x2 for writing, then starts Timer1.
 * Each ReadComplete event turns the received bytes into volts using the reference typed into
 * TB_Uref, and each tick queues the output byte. The Status field is shared by all these calls and
 * holds whichever result came last.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Compatibility.VB6;
using USBIOCOMLib;

namespace Project1
{
	
	internal partial class Form1 : System.Windows.Forms.Form
	{
		private static Form1 m_vb6FormDefInstance;
		private static bool m_InitializingDefInstance;
		
		/// <summary>
		/// Creates a new form when none exists or the last one was disposed. The flag makes the
		/// constructor register that new instance itself.
		/// </summary>
		public static Form1 DefInstance
		{
			get
			{
				if (m_vb6FormDefInstance == null || m_vb6FormDefInstance.IsDisposed)
				{
					m_InitializingDefInstance = true;
					m_vb6FormDefInstance = new Form1();
					m_InitializingDefInstance = false;
				}
				return m_vb6FormDefInstance;
			}
			set
			{
				m_vb6FormDefInstance = value;
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("TB_Uref")]
		private System.Windows.Forms.TextBox _TB_Uref;
		
		[System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Timer1")]
		private System.Windows.Forms.Timer _Timer1;
		public virtual System.Windows.Forms.TextBox TB_Uref
		{
			get
			{
				return _TB_Uref;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_TB_Uref != null)
				{
				}
				_TB_Uref = value;
				if (_TB_Uref != null)
				{
				}
			}
		}
		
		public virtual System.Windows.Forms.Timer Timer1
		{
			get
			{
				return _Timer1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is unhooked from the old timer before the swap, so a replaced timer
				// stops calling Timer1_Tick and only the new one drives writes.
				if (_Timer1 != null)
					_Timer1.Tick -= Timer1_Tick;
				_Timer1 = value;
				if (_Timer1 != null)
					_Timer1.Tick += Timer1_Tick;
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Label1")]
		private System.Windows.Forms.Label _Label1;

		[System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Label2")]
		private System.Windows.Forms.Label _Label2;
		public virtual System.Windows.Forms.Label Label1
		{
			get
			{
				return _Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_Label1 != null)
				{
				}
				_Label1 = value;
				if (_Label1 != null)
				{
				}
			}
		}
		public virtual System.Windows.Forms.Label Label2
		{
			get
			{
				return _Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_Label2 != null)
				{
				}
				_Label2 = value;
				if (_Label2 != null)
				{
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Endpoint1")]
		private USBIOCOMLib.USBIOInterface _Endpoint1;
		
		[System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Shape1")]
		private System.Windows.Forms.Label _Shape1;
		
		[System.Runtime.CompilerServices.AccessedThroughPropertyAttribute("Endpoint2")]
		private USBIOCOMLib.USBIOInterface _Endpoint2;
		
		[STAThread]
		public static void Main()
		{
			System.Windows.Forms.Application.Run(new Form1());
		}
		private USBIOCOMLib.USBIOInterface Endpoint1
		{
			get
			{
				return _Endpoint1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// ReadComplete is moved to the new object the same way. Endpoint1 is the only
				// endpoint whose events reach this form; Endpoint2's setter wires nothing.
				if (_Endpoint1 != null)
					_Endpoint1.ReadComplete -= Endpoint1_ReadComplete;
				_Endpoint1 = value;
				if (_Endpoint1 != null)
					_Endpoint1.ReadComplete += Endpoint1_ReadComplete;
			}
		}
		public virtual System.Windows.Forms.Label Shape1
		{
			get
			{
				return _Shape1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_Shape1 != null)
				{
				}
				_Shape1 = value;
				if (_Shape1 != null)
				{
				}
			}
		}
		private USBIOCOMLib.USBIOInterface Endpoint2
		{
			get
			{
				return _Endpoint2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_Endpoint2 != null)
				{
				}
				_Endpoint2 = value;
				if (_Endpoint2 != null)
				{
				}
			}
		}
		
		public Form1() : base()
		{
			this.Load += new EventHandler(Form1_Load);
			// Two bytes in and one byte out. These lengths equal the first argument given to
			// StartReading and StartWriting in Form1_Load.
			tampon_reception = new byte[2];
			tampon_emission = new byte[1];
			if (m_vb6FormDefInstance == null)
			{
				// An instance built by the DefInstance getter becomes the default. Otherwise only
				// the first instance of the entry-point form does, and a reflection failure is
				// recorded and cleared without stopping construction.
				if (m_InitializingDefInstance)
					m_vb6FormDefInstance = this;
				else
				{
					try
					{
						//For the start-up form, the first instance created is the default instance.
						if (ReferenceEquals(System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType, this.GetType()))
							m_vb6FormDefInstance = this;
					}
					catch (Exception exc)
					{
						ProjectData.SetProjectError(exc);
						ProjectData.ClearProjectError();
					}
				}
			}
			//This call is required by the Windows Form Designer.
			InitializeComponent();
		}

		private void Form1_Load(System.Object eventSender, System.EventArgs eventArgs)
		{
			
			Endpoint1 = new USBIOCOMLib.USBIOInterfaceClass();
			Endpoint2 = new USBIOCOMLib.USBIOInterfaceClass();
			
			int NbDevices;

            
			Endpoint1.EnumerateDevices("{B32355F1-DADC-4790-8B77-2AF7BDF32902}", out NbDevices);
			// Both interface objects open index 0, so they talk to the same first device found.
			if (NbDevices >= 1)
			{
				int s1;
				int s2;
				Endpoint1.OpenDevice(0, out s1);
				Endpoint2.OpenDevice(0, out s2);
				// Both opens must report 0. If either fails, a message is shown and the timer
				// stays off, so no writes are ever attempted.
				if (s1 == 0 & s2 == 0)
				{
					
					//on active le premier périphérique trouvé sur l'adresse 0
					//le pont de droite doit avoir une résistance (5K) et le pont du centre les 2 ponts soudés
					Endpoint1.AddInterface(0, 0, 4096, out Status);
					Endpoint1.SetConfiguration(0, out Status);

					//configuration Device pour CP212x
					
					Endpoint1.Bind(0x81, out Status);
					Endpoint1.ResetPipe(out Status);
					Endpoint1.StartReading(2, 5, 5, out Status);


					// ACTIVATION DE LA SORTIE
					Endpoint2.Bind(0x2, out Status);
					Endpoint2.StartWriting(1, 5, 5, 0, out Status);

					
					
					// Enabled last, so ticks only write once Endpoint2 is bound and writing has
					// started.
					Timer1.Enabled = true;
				}
				else
				{
					Interaction.MsgBox("Erreur de communication avec la carte", MsgBoxStyle.OkOnly, null);
				}
			}
			else
			{
				Interaction.MsgBox("La carte n'est pas connectée ou le driver n'est pas installé", MsgBoxStyle.OkOnly, null);
			}
		}
		byte[] tampon_reception;
		byte[] tampon_emission;
		int Status;
		private void Endpoint1_ReadComplete(object Obj)
		{
			
			//lecture des données dans le buffer
			
			int nbOctets;
			// ReadData takes the buffer as a ref Array, so it goes through an Array variable and
			// is cast back, leaving the field pointing at whatever array the call returned.
			System.Array tampon = tampon_reception;
			Endpoint1.ReadData(ref tampon, out nbOctets, out Status);
			tampon_reception = (byte[]) tampon;
			

			//si la lecture est terminée donc affichage du résultat à l'écran sinon erreur
			
			if (Status == 0)
			{
				// Byte 1 is the high byte. For example {0x00, 0x08} gives 2048, and with "5" in
				// TB_Uref that is 2048*5/4096 = 2.5, shown as "2.500 V". Text that Val cannot
				// parse gives 0 V.
				Label1.Text = Support.Format((tampon_reception[1] * 256 + tampon_reception[0]) * Conversion.Val(TB_Uref.Text) / 4096, "0.000 V", FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1);
				
			}
			else
			{
				Interaction.MsgBox("Erreur de communication Read Complete", MsgBoxStyle.OkOnly, null);
			}
		}

		/// <summary>
		/// Stops both pipes before closing the device handles.
		/// </summary>
		private void Form_Terminate_Renamed()
		{
			Endpoint1.StopReading();

			Endpoint2.StopWriting();
			Endpoint1.CloseDevice();
			Endpoint2.CloseDevice();
		}

		private void Timer1_Tick(System.Object eventSender, System.EventArgs eventArgs)
		{

			// The same byte is written on every tick.
			tampon_emission[0] = 77;

			System.Array tampon = tampon_emission;
			Endpoint2.WriteData(ref tampon, 0, out Status);
			tampon_emission = (byte[]) tampon;

		}
	}
}
