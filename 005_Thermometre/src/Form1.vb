Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is required for the Handles clause on ReadComplete.
    ''' </summary>
    Private WithEvents Endpoint2 As USBIOCOMLib.USBIOInterface
    Private WithEvents Endpoint1 As USBIOCOMLib.USBIOInterface


    'Tampon de réception (Communication avec la carte)
    'Tampon d'émission (Communication avec la carte)
    Dim tampon_reception(0) As Byte
    ''' <summary>
    ''' In VB, Dim x(0) declares one element at index 0, which is the single byte each transfer
    ''' uses.
    ''' </summary>
    Dim tampon_emission(0) As Byte

    'Status des appels de fonction
    Dim Status As Integer


    'Chargement du formulaire
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Création de l'objet driver USBIO. L'interface "1" correspond aux entrees
        'l'interface "2" correspond aux sorties.
        '
        'Dans l'OCX, les interfaces sont numérotées à partir de zéro.
        '
        'Note: Les interfaces doivent être crées et configurées AVANT d'appeler la fonction
        '      StartReading ou ReadData

        Endpoint1 = New USBIOCOMLib.USBIOInterfaceClass
        Endpoint2 = New USBIOCOMLib.USBIOInterfaceClass
        Dim NbCartes As Integer


        'Le GUID utilisé n'est pas le GUID par défaut du Driver permettant d'accèder
        'à la carte E/S classique mais celui de la carte non isolée "SIEMENS".
        Endpoint1.EnumerateDevices("{D3518A54-9675-49fd-ABF5-C5ADAE6A9001}", NbCartes)
        If NbCartes >= 1 Then

            'Ouverture de la première carte trouvée
            Dim Status1, Status2 As Integer
            ' Both interfaces open device index 0, so only the first board found is used.
            Endpoint1.OpenDevice(0, Status1)
            Endpoint2.OpenDevice(0, Status2)
            If Status1 = 0 And Status2 = 0 Then
                'Cette fonction doit être appelé avant la fonction SetConfiguration
                'afin d"initialiser un tableau de configurations appartenant à
                'l'objet. Définir la taille maximum du paquet de données à 
                '4 Ko
                Endpoint1.AddInterface(0, 0, 4096, Status)
                'Appel de la fonction SetConfiguration qui permet d'initialiser
                'le tableau de configurations.
                'Numéro de configuration = 0, Status = 0 = OK
                Endpoint1.SetConfiguration(0, Status)

                'Lier les entrées (Endpoint) logiques utilisées avec les "pipes"
                'V.Machine. 129 = PIPE 1 = ENTREE SUR BOARD USB/IO
                Endpoint1.Bind(129, Status)
                Endpoint1.ResetPipe(Status)

                'Initialiser le monitorage logiciel
                'StartReading (zero based, Counts, Size, Lookahead, Status )
                ' ! 1 count = 4K buffer (voir Addinterface )
                '
                'STATUS 
                '   $D0 : Invalid Interface
                '   $D2 : Device Is Not Ready
                '   $F0 : Requete OK

                Endpoint1.StartReading(1, 5, 5, Status)

                'Lier la sortie (Endpoint) logique utilisée avec les "pipes"
                'V.Machine. 2 = PIPE 2 = SORTIE SUR BOARD USB/IO
                Endpoint2.Bind(2, Status)

                'Initialiser le monitorage de la sortie
                'StartWriting(zero based, Counts, Size, Lookahead, Status)
                Endpoint2.StartWriting(1, 5, 5, 0, Status)

                'Initialiser le time pour les prises d'échantillons sur la carte
                Timer1.Enabled = True

            Else
                MsgBox("Erreur de communication avec la carte")
            End If

        Else
            MsgBox("La carte n'est pas connectée ou le driver n'est pas installé")
        End If

    End Sub


    'Composant serveur USBIOCOM
    '--------------------------
    Private Sub Endpoint1_ReadComplete(ByVal Obj As Object) Handles Endpoint1.ReadComplete

        ' Exactly one byte is read, so the receive buffer must keep at least one element.
        Endpoint1.ReadData(tampon_reception, 1, Status)

        ' Status is a shared field that ReadData has just overwritten; zero means success, as with
        ' OpenDevice.
        If Status = 0 Then
            ' Halving means a raw byte of 45 displays as 22.5 °C, and bytes 0 to 255 cover 0 to
            ' 127.5; the decimal separator follows the current culture.
            LB_AFF.Text = VB6.Format(tampon_reception(0) / 2, " ##.0 °C")
        Else
            ' Every failed read shows its own modal message box.
            MsgBox("Erreur de communication Read Complete")
        End If

    End Sub

    'Déchargement du formulaire
    Private Sub Form_Terminate_Renamed()
        ' Streaming is stopped before either device is closed. Dispose calls this only once.
        Endpoint1.StopReading()
        Endpoint2.StopWriting()
        Endpoint1.CloseDevice()
        Endpoint2.CloseDevice()
    End Sub

    'Demande d'échantillon à la carte
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' The request byte is set again before every write.
        tampon_emission(0) = 77
        Endpoint2.WriteData(tampon_emission, 0, Status)
    End Sub

End Class
