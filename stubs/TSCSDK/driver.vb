' Stand-in for the TSC label-printer SDK (TSCSDK.driver) for this project: the printer is a device
' that cannot be had here. It builds the printer's command lines from the calls and, at closeport,
' writes them to a text file named after the port in the working folder, so the labels sent can be
' read.
Namespace TSCSDK
    Public Class driver
        Private port As String
        Private ReadOnly commands As New System.Text.StringBuilder

        Public Sub openport(printer As String)
            port = printer
            commands.Clear()
        End Sub

        Public Sub sendcommand(command As String)
            commands.AppendLine(command)
        End Sub

        Public Sub clearbuffer()
            sendcommand("CLS")
        End Sub

        Public Sub barcode(x As String, y As String, type As String, height As String, readable As String, rotation As String, narrow As String, wide As String, code As String)
            sendcommand(String.Format("BARCODE {0},{1},""{2}"",{3},{4},{5},{6},{7},""{8}""", x, y, type, height, readable, rotation, narrow, wide, code))
        End Sub

        Public Sub printerfont(x As String, y As String, fonttype As String, rotation As String, xmul As String, ymul As String, text As String)
            sendcommand(String.Format("TEXT {0},{1},""{2}"",{3},{4},{5},""{6}""", x, y, fonttype, rotation, xmul, ymul, text))
        End Sub

        Public Sub windowsfont(x As String, y As String, height As String, rotation As String, style As String, underline As String, face As String, text As String)
            sendcommand(String.Format("WINDOWSFONT {0},{1},{2},{3},{4},{5},""{6}"",""{7}""", x, y, height, rotation, style, underline, face, text))
        End Sub

        Public Sub printlabel(labelset As String, copies As String)
            sendcommand("PRINT " & labelset & "," & copies)
        End Sub

        Public Sub closeport()
            Dim name As String = String.Concat(If(port, "").Split(System.IO.Path.GetInvalidFileNameChars()))
            System.IO.File.WriteAllText(If(name = "", "TSC", name) & ".txt", commands.ToString())
            commands.Clear()
        End Sub
    End Class
End Namespace
