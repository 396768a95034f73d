' Stand-in for the FBR fiscal service for this project (the service at Get_FBR_REST_Uri cannot be
' had here). Usage: FBR.exe [PORT] (default 8524). It takes the invoice JSON the program posts to
' /api/IMSFiscal/GetInvoiceNumberByModel (FBR_Invoice in src/modMain.vb) and answers a FBR_Result:
' an invoice with no POSID or no items is refused with Errors; otherwise InvoiceNumber is the POSID,
' the invoice's date-time (yyMMddHHmmss) and a running count, with Code "100".
Imports System.Net
Imports System.Web.Script.Serialization

Module Fiscal
    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), "8524")
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & port & "/api/IMSFiscal/GetInvoiceNumberByModel/")
        listener.Start()
        Dim json As New JavaScriptSerializer
        Dim count = 0
        Do
            Dim ctx = listener.GetContext()
            Dim reply As New Dictionary(Of String, Object)
            Try
                Dim body = New IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
                Dim inv As Dictionary(Of String, Object) = json.DeserializeObject(body)
                Dim items = TryCast(inv("Items"), Object())
                If Val(inv("POSID")) = 0 Then
                    reply("Code") = "401" : reply("Errors") = "Unauthorized POSID."
                ElseIf items Is Nothing OrElse items.Length = 0 Then
                    reply("Code") = "401" : reply("Errors") = "Invoice has no items."
                Else
                    count += 1
                    Dim at = Date.Parse(inv("DateTime"), Globalization.CultureInfo.InvariantCulture)
                    reply("InvoiceNumber") = inv("POSID").ToString & at.ToString("yyMMddHHmmss") & count
                    reply("Code") = "100"
                    reply("Response") = "Fiscal Invoice Number generated successfully."
                End If
            Catch ex As Exception
                reply("Code") = "400" : reply("Errors") = ex.Message
            End Try
            Dim bytes = Text.Encoding.UTF8.GetBytes(json.Serialize(reply))
            ctx.Response.ContentType = "application/json"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
