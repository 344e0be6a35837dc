''' <summary>
''' What the programs' tests share: a board folder of their own, which the USB-IO stand-in reaches
''' through USBIO_DEVICES, and a message pump for the form under test.
''' </summary>
Public NotInheritable Class TestBoard
    Implements IDisposable

    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly folder As String

    ''' <summary>
    ''' One board under the driver interface that the program enumerates. As under Application.Run,
    ''' the board's events come back through this thread's Windows Forms context; the forms format
    ''' numbers with the current culture, which is pinned here.
    ''' </summary>
    Public Sub New(ByVal driverInterface As String)
        folder = Path.Combine(root, driverInterface, "0")
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("USBIO_DEVICES", root)
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    ''' <summary>
    ''' Every byte that the program wrote to endpoint 2, in order.
    ''' </summary>
    Public Function Written() As Byte()
        Dim ep2 = Path.Combine(folder, "ep2")
        Return If(File.Exists(ep2), File.ReadAllBytes(ep2), New Byte() {})
    End Function

    ''' <summary>
    ''' Appends what the board answers on endpoint 129.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray bytes As Byte())
        Using ep129 As New FileStream(Path.Combine(folder, "ep129"), FileMode.Append)
            ep129.Write(bytes, 0, bytes.Length)
        End Using
    End Sub

    ''' <summary>
    ''' Pumps the message loop until the condition holds; False if it still fails after ten seconds.
    ''' </summary>
    Public Shared Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline = DateTime.UtcNow.AddSeconds(10)
        Do Until condition()
            If DateTime.UtcNow > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("USBIO_DEVICES", Nothing)
        Directory.Delete(root, True)
    End Sub
End Class
