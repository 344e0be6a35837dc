''' <summary>
''' Rel8 is shown and never closed here: its closing ends the process.
''' </summary>
Public Class Rel8Tests
    Private Const Driver = "{11B5CC73-713D-43e1-8877-32B9E2F01ED7}"

    ''' <summary>
    ''' Clicks a button found by its Name among the form's own controls. A missing name throws.
    ''' </summary>
    Private Shared Sub Click(ByVal form As Rel8, ByVal name As String)
        CType(form.Controls(name), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Lit lights must be Red and the rest DarkRed. With no numbers given, all eight must be dark.
    ''' </summary>
    Private Shared Sub AssertLights(ByVal form As Rel8, ByVal ParamArray lit As Integer())
        For i = 0 To 7
            Assert.Equal(If(lit.Contains(i), Color.Red, Color.DarkRed), form.Controls("_Led_" & i).BackColor)
        Next
    End Sub

    <Fact>
    Public Sub LoadSendsAllRelaysOffWithEveryLightDark()
        Using board As New TestBoard(Driver)
            Dim form As New Rel8()
            form.Show()
            ' Loading writes one byte, with a bit per relay, so zero means all off.
            Assert.Equal(New Byte() {0}, board.Written())
            AssertLights(form)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub RelayButtonToggleSendsOneBitPerRelayOn()
        Using board As New TestBoard(Driver)
            Dim form As New Rel8()
            form.Show()
            Click(form, "_BT_REL_0")
            Click(form, "_BT_REL_3")
            AssertLights(form, 0, 3)
            Click(form, "_BT_REL_0")
            ' Each click writes one full byte: 0 from loading, 1 for relay 0, 9 once relay 3's 8
            ' is added, then 8.
            Assert.Equal(New Byte() {0, 1, 9, 8}, board.Written())
            AssertLights(form, 3)
            form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ResetSendsAllOffAndLaterClicksStartFromNone()
        Using board As New TestBoard(Driver)
            Dim form As New Rel8()
            form.Show()
            Click(form, "_BT_REL_7")
            Click(form, "BT_RAZ")
            AssertLights(form)
            Click(form, "_BT_REL_1")
            ' Relay 7 alone is 128, and RAZ writes 0. Relay 1 then gives 2, not 130.
            Assert.Equal(New Byte() {0, 128, 0, 2}, board.Written())
            form.Hide()
        End Using
    End Sub
End Class
