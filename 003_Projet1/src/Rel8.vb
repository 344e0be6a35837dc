' Drives eight relays on a USB board from a form: each button toggles one relay, and the on/off
' states are packed into one byte that is written to endpoint 2. On load the form finds the board
' by its interface GUID, opens the first match, sets up endpoint 2 for writing and sends zero so
' every relay starts off. RelClick holds the relay states and tampon is the one-byte buffer that
' is rebuilt before each write. Closing the form sends zero again, waits about a second, closes
' the device and ends the program.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System
Friend Class Rel8
	Inherits System.Windows.Forms.Form
	Private Status As Integer
	
	
	
	''' <summary>
	''' Holds the single byte sent on each write. Bit i drives relay i.
	''' </summary>
	Private tampon(0) As Byte ' buffer de transfer
	
	''' <summary>
	''' Entry i is 0 or 1 for relay i and becomes bit i of tampon(0).
	''' </summary>
	Dim RelClick(7) As Byte
	
	
	' DEFINITION DU CONTENEUR
	' Endpoints
	Private WithEvents Endpoint2 As USBIOCOMLib.USBIOInterface
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As Rel8
	Private Shared m_InitializingDefInstance As Boolean
	<STAThread()> Public Shared Sub Main()
		Application.Run(New Rel8())
	End Sub
	
	
	Public Shared Property DefInstance() As Rel8
		Get
			' A new form is built when there is none yet or when the old one was disposed.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Rel8()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	
	
	Private Sub Rel8_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim LockedDevices As Integer
        Dim DeviceStatus As Integer
        Dim Result As Integer
		
        'Initialise les variables du programme
        Dim i As Integer
        For i = 0 To 7
            RelClick(i) = 0
        Next i

        tampon(0) = 0

        For i = 0 To 7
            Led(i).BackColor = System.Drawing.Color.DarkRed
        Next i


		
		
        'Phase d'énumération
        Endpoint2 = New USBIOCOMLib.USBIOInterfaceClass
        'Enumerate the port
        Endpoint2.EnumerateDevices("{11B5CC73-713D-43e1-8877-32B9E2F01ED7}", LockedDevices)
        ' LockedDevices receives the count of matching boards. If there are none, or the open
        ' fails, the program ends after the message.
        If LockedDevices >= 1 Then
            Endpoint2.OpenDevice(0, DeviceStatus)
            If DeviceStatus = 0 Then
                'Add an interface using a buffer length of 4096 bytes
                Endpoint2.AddInterface(0, 0, 4096, Result)
                'Configure the interface
                Endpoint2.SetConfiguration(0, Result)
                'Bind endpoint 2
                Endpoint2.Bind(2, Result)
                'Start the transfer in write mode
                Endpoint2.StartWriting(1, 5, 5, 0, Result)

            Else
                MsgBox("Erreur de communication avec la carte")
                End
            End If
        Else
            MsgBox("La carte n'est pas connectée ou le driver n'est pas installé")
            End
        End If

        ' Sends 0 so the relays agree with the dark LEDs set above.
        Endpoint2.WriteData(tampon, 0, Result)


    End Sub
	
	Private Sub BT_REL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BT_REL.Click
		Dim Index As Short = BT_REL.GetIndex(eventSender)
        Dim i As Object
		
		
        If RelClick(Index) = 0 Then
            RelClick(Index) = 1
            Led(Index).BackColor = System.Drawing.Color.Red
        Else
            RelClick(Index) = 0
            Led(Index).BackColor = System.Drawing.Color.DarkRed
        End If
		
        For i = 0 To 7
            ' Adds into tampon(0), so the byte must be 0 on entry. For example, relays 0 and 3 on
            ' give 1 + 8 = 9.
            tampon(0) = tampon(0) + (RelClick(i) * (2 ^ i))
        Next i
		
        Endpoint2.WriteData(tampon, 0, Status)
		
        ' Cleared so the next click's sum starts from zero.
        tampon(0) = 0
		
	End Sub
	
	Private Sub BT_RAZ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BT_RAZ.Click
		Dim i As Object
		
        ' Turns every relay off and sends 0, as on load.
        For i = 0 To 7
            RelClick(i) = 0
            Led(i).BackColor = System.Drawing.Color.DarkRed
        Next i

        tampon(0) = 0
        Endpoint2.WriteData(tampon, 0, Status)
    End Sub
	
	
	Private Sub Rel8_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
		
		
        tampon(0) = 0
        Endpoint2.WriteData(tampon, 0, Status)
        Dim t As Object = Timer
        ' Timer gives seconds since midnight. This busy-waits about one second after the zero
        ' write before the device is closed.
        Do While Timer < (t + 1)
            'wait
        Loop
        Endpoint2.CloseDevice()
		
		
        End

    End Sub

End Class
