''' <summary>
''' Form1's two sliders are moved, and the test checks the bytes written to the board and the
''' voltage labels. Each scroll writes both levels, A then B, with the bits of each reversed.
''' Closing the form writes two zeros.
''' </summary>
Public Class Form1Tests
    Private Const Driver = "{630C7BB3-601C-4bf6-8AAE-34E295139D6E}"

    ''' <summary>
    ''' A TrackBar raises Scroll only when the user moves it, through its OnScroll.
    ''' </summary>
    Private Shared Sub MoveSlider(ByVal form As Form1, ByVal name As String, ByVal level As Integer)
        Dim slider = CType(form.Controls(name), TrackBar)
        slider.Value = level
        ' Calls the non-public OnScroll with empty arguments, so the form's Scroll handler runs
        ' after Value is already set.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(slider, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub MovingASliderSendsBothLevelsBitReversedAndShowsTheirVoltage()
        Using board As New TestBoard(Driver), form As New Form1()
            form.Show()
            MoveSlider(form, "TBA", 200)
            ' 200 is 11001000, which reversed is 00010011, or 19. TBB is still at 0, so it gives
            ' 0.
            Assert.Equal(New Byte() {19, 0}, board.Written())
            Assert.Equal("0 V", form.Controls("LBB").Text)
            MoveSlider(form, "TBB", 255)
            Assert.Equal(New Byte() {19, 0, 19, 255}, board.Written())
            ' These match level × 3.3 / 255: 200 gives about 2.588, shown to two places, and 255
            ' gives 3.3.
            Assert.Equal("2.59 V", form.Controls("LBA").Text)
            Assert.Equal("3.3 V", form.Controls("LBB").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingSendsBothOutputsToZero()
        Using board As New TestBoard(Driver), form As New Form1()
            form.Show()
            MoveSlider(form, "TBB", 1)
            form.Close()
            ' The scroll writes 0 for TBA and 128 for TBB, since 1 reversed is 10000000. Closing
            ' then writes 0 and 0.
            Assert.Equal(New Byte() {0, 128, 0, 0}, board.Written())
        End Using
    End Sub
End Class
