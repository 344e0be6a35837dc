Imports USBIOCOMLib

Public Class Form1
    Dim WithEvents Endpoint2 As USBIOInterface

    Dim i, code, edoc As Byte
    Dim tampon_emission(1) As Byte
    Dim Status As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim EnableEP As Integer

        'Instanciation de l'interface API "USB-IO 2.0" 
        Endpoint2 = New USBIOInterface

        Dim NbCartes As Integer
        Endpoint2.EnumerateDevices("{630C7BB3-601C-4bf6-8AAE-34E295139D6E}", NbCartes)
        ' S'il y a au moins 1 carte USB-IO de connectée
        If NbCartes >= 1 Then
            'Ouverture du premier périphérique USB-IO trouvé
            Dim DeviceStatus As Integer
            Endpoint2.OpenDevice(0, DeviceStatus)

            If EnableEP = 0 And DeviceStatus = 0 Then

                'Déclaration de l'interface Alt0 du périphérique ici USB-IO 2.0, 0 correspond aux 4096 octets alloués
                Endpoint2.AddInterface(0, 0, 4096, Status)
                'Configuration du périphérique avec déclaration d'une interface
                Endpoint2.SetConfiguration(0, Status)
                'Binding du Endpoint 2
                Endpoint2.Bind(2, Status)
                'Configurer l'Endpoint 2 pour lancer l'écriture asynchrone
                Endpoint2.StartWriting(2, 5, 5, 0, Status)


            Else
                MsgBox("Erreur de communication avec la carte")


            End If

        Else
            MsgBox("La carte Référence de tension n'est pas connectée ou le driver n'est pas installé")
        End If

    End Sub

    Private Sub TBB_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBB.Scroll
        Envoi()

    End Sub

    Private Sub TBA_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBA.Scroll
        Envoi()
    End Sub

    Private Sub Envoi()
        code = CByte(TBA.Value)
        edoc = 0
        ' Reverses the bit order before sending, so the top bit of code lands in bit 0 of edoc.
        ' The Byte shift drops the high bit each pass. Example: level 200 (11001000) is sent as 19
        ' (00010011).
        For i = 0 To 7
            edoc = CByte(edoc + Int(code / 128) * 2 ^ i)
            code = code << 1
        Next i
        tampon_emission(0) = edoc
        code = CByte(TBB.Value)
        edoc = 0
        For i = 0 To 7
            edoc = CByte(edoc + Int(code / 128) * 2 ^ i)
            code = code << 1
        Next i
        tampon_emission(1) = edoc

        ' Both levels go out in every write, so moving one slider also resends the other
        ' unchanged.
        Endpoint2.WriteData(tampon_emission, 0, Status)

        ' 256 steps span 3.31 V, so level 255 shows "3.3 V". The "0.##" format drops trailing
        ' zeros, so level 0 shows "0 V".
        LBA.Text = Format(TBA.Value * 3.31 / 256, "0.## V")
        LBB.Text = Format(TBB.Value * 3.31 / 256, "0.## V")

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Remise à 0 de la carte

        tampon_emission(0) = 0
        tampon_emission(1) = 0
        ' This is the same two-byte frame as in Envoi, and zero needs no bit reversal.
        Endpoint2.WriteData(tampon_emission, 0, Status)
        Endpoint2.StopWriting()
        Endpoint2.CloseDevice()
    End Sub
End Class
