' The start shows frmSplash, then frmSetup while connections.xml is absent.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartTests
    <Test>
    Public Sub StartWithoutConnectionsOpensSetup()
        ' A new empty working folder means there is no connections.xml, and that is what sends the
        ' start to setup.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "norvarix-start-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim previous = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            Dim seen As String = Nothing
            Dim splash As New NorvaRix.frmSplash
            ' The timer ticks on the UI thread inside Application.Run; it records the first
            ' frmSetup it finds and closes it so the message loop can end.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is NorvaRix.frmSetup Then
                                           seen = f.Name
                                           t.Stop()
                                           f.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            ' Blocks until the splash's message loop ends, and by then the splash must be
            ' disposed.
            Application.Run(splash)
            Assert.AreEqual("frmSetup", seen)
            Assert.IsTrue(splash.IsDisposed)
        Finally
            ' Restoring the working folder keeps later tests from running in this one.
            Environment.CurrentDirectory = previous
        End Try
    End Sub
End Class
