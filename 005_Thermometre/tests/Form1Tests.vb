''' <summary>
''' A timer tick keeps writing request byte 77 to the board. The byte the board answers then shows
''' on LB_AFF in degrees.
''' </summary>
Public Class Form1Tests
    Private Const Driver = "{D3518A54-9675-49fd-ABF5-C5ADAE6A9001}"

    <Fact>
    Public Sub EachTickAsksForAReadingAndTheByteReadShowsAsHalfDegrees()
        Using board As New TestBoard(Driver), form As New Form1()
            form.Show()
            Assert.True(TestBoard.PumpUntil(Function() board.Written().Length >= 2))
            Assert.All(board.Written(), Sub(request) Assert.Equal(77, request))
            ' 0x2D is 45 half degrees, or 22.5 °C.
            board.Answer(&H2D)
            Assert.True(TestBoard.PumpUntil(Function() form.Controls("LB_AFF").Text = " 22.5 °C"))
        End Using
    End Sub
End Class
