' Runs SQL against a database and gets an invoice number from an FBR REST service for a sale.
' ERP's shared helpers open a new connection for each call and report failures through
' mSession.SaveError instead of throwing. Favourites reads TCodesFAV rows through the session User
' and writes changes back through an adapter opened in its constructor. FBR turns the rows of a
' sales grid into Item objects inside an FBR_Invoice, sends it as JSON, and reads the reply into
' FBR_Result. GetLastError only holds a value after GetFBRInvoiceNo has run.
Imports Newtonsoft.Json

Class ERP
    ''' <summary>
    ''' Failures are not thrown: the message and SQL text go to mSession.SaveError and the table is
    ''' returned anyway, so a failed query yields a table with no rows.
    ''' </summary>
    Public Shared Function GetData(ByVal sql As String) As DataTable
        Dim mReturn As New DataTable
        Try
            Dim Cn As New SqlClient.SqlConnection(Common.GetDorroLorConnectionString)
            Dim da As New SqlClient.SqlDataAdapter(sql, Cn)
            ' The connection is closed at this point, so Fill opens it and closes it again itself.
            da.Fill(mReturn)
            da.Dispose()
            Cn.Dispose()
        Catch ex As Exception
            mSession.SaveError(ex.Message & vbNewLine & sql, "GetData", True)
        End Try

        Return mReturn
    End Function
    Public Shared Function GetServerName() As String
        ' Reads the first cell of the first row; if GetData's query failed, the table has no rows
        ' and Rows(0) raises here.
        Return GetData("select @@SERVERNAME s").Rows(0).Item(0).ToString
    End Function
    Public Shared Sub ExecuteNonQuery(ByVal sql As String)
        Try
            Using Cn As New SqlClient.SqlConnection(Common.GetDorroLorConnectionString)
                Using Cmd As New SqlClient.SqlCommand("NewCmd", Cn)
                    Cmd.CommandType = CommandType.Text
                    Cmd.CommandText = sql
                    ' CommandTimeout is in seconds, so a statement may run for 30 minutes.
                    Cmd.CommandTimeout = 1800
                    Cn.Open()
                    Cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            mSession.SaveError(ex.Message & vbNewLine & sql, "ExecuteNonQuery", True)
        End Try
    End Sub
    Public Shared Sub ExecuteScript(ByVal dbScript As String)
        Dim Batch As String
        ' Each failing statement is skipped, so a failing batch does not stop the batches after it
        ' and nothing is reported.
        On Error Resume Next
        Dim Con As New SqlClient.SqlConnection()
        Dim cmd As SqlClient.SqlCommand
        Dim Script() As String
        Con.ConnectionString = Common.GetDorroLorConnectionString()
        Con.Open()
        ' Batches are cut at lines that hold only GO, as in T-SQL scripts.
        Script = System.Text.RegularExpressions.Regex.Split(dbScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        ' "CREATE ...", a line holding GO, then "INSERT ..." splits into two pieces, and each runs
        ' as its own command on the one open connection.
        For Each Batch In Script
            cmd = New SqlClient.SqlCommand(Batch, Con)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Next
        Con.Close()

    End Sub
End Class

Public Class Favourites
    Dim ds As New DataSet()
    Dim cn As SqlClient.SqlConnection
    Dim adp As SqlClient.SqlDataAdapter
    Dim _lasterror As String = ""
    Dim _Session As New User
    Dim _tablename As String = "TCodesFAV"
    Dim mUser As New User

    Sub New(ByVal oSession As User)
        cn = New SqlClient.SqlConnection(oSession.ConnectionString)
        cn.Open()
        ' TOP 0 loads only the column shape of TCodesFAV, and the command builder derives the
        ' insert, update and delete commands that adp.Update uses.
        adp = New SqlClient.SqlDataAdapter("SELECT top 0 * FROM TCodesFAV", cn)
        Dim cb As New SqlClient.SqlCommandBuilder(adp)
        adp.Fill(ds, _tablename)
        ' Both fields end up pointing at the same User passed in.
        mUser = oSession
        _Session = oSession

    End Sub

    Function GetData(TCodeType As Integer) As DataTable
        ' Single quotes in UserID are doubled, so ab'c is sent as 'ab''c'; TCodeType is an Integer
        ' and is added as is, and rows come back in SortID order.
        GetData = mUser.GetData("SELECT * FROM TCodesFAV where UserID='" & Replace(_Session.UserID, "'", "''") & "' and TCodeType=" & TCodeType & " Order by SortID")
    End Function
    Function GetData(TCode As String, TCodeType As Integer) As DataTable
        GetData = mUser.GetData("SELECT * FROM TCodesFAV where UserID='" & Replace(_Session.UserID, "'", "''") & "' and TCode='" & Replace(TCode, "'", "''") & "' and TCodeType=" & TCodeType)
    End Function
    ''' <summary>
    ''' Returns 0 on success and 1 on failure; _lasterror is not cleared on success, so an older
    ''' message stays until the next failure.
    ''' </summary>
    Function Update(dt As DataTable) As Integer
        Dim p_iErrCode As Integer = 0
        Try
            ds.EndInit()
            ' Sends dt's added, changed and deleted rows through the builder's commands, so dt
            ' must have the TCodesFAV columns.
            adp.Update(dt)
        Catch ex As Exception
            _lasterror = ex.Message
            p_iErrCode = 1
        End Try
        Return p_iErrCode
    End Function
    Function GetLastError() As String
        Return _lasterror
    End Function


End Class
Public Class FBR
    ''' <summary>
    ''' The numeric value, not the name, is what goes into the JSON PaymentMode field.
    ''' </summary>
    Public Enum enumPaymentMode
        Cash = 1
        Card = 2
        Gift_Voucher = 3
        Loyalty_Card = 4
        Mixed = 5
        Cheque = 6
    End Enum

    Public Enum enumInvoiceType
        New_Invoice = 1
        Debit_Invoice = 2
        Credit_Invoice = 3
        Third_Schedule_New = 11
        Third_Schedule_Credit = 12
    End Enum
    ''' <summary>
    ''' Cleared at the start of each GetFBRInvoiceNo and then set from the service's Errors field.
    ''' </summary>
    Private mLastError As String
    ''' <summary>
    ''' Amounts and quantities are sent as they are, with their fractions: a quantity of 0.5 stays
    ''' 0.5.
    ''' </summary>
    Function GetFBRInvoiceNo(BillNo As String, CustomerName As String, ByVal TotalBillAmt As Single, ByVal TotalQty As Single, ByVal Discount As Single, PaymentMode As enumPaymentMode, InvoiceType As enumInvoiceType, TotalTaxCharged As Single, ByVal grdSales As DataGridView) As String
        'BuyerCNIC = always  "":
        'BuyerNTN   Always  "":

        '---------------------------------------------------------------------------------------------------------
        'ItemCode amd ItemName are straight
        'Quantityv stright 
        'TotalSaleValue is amount before tax
        'Tax charges are specific by coloumn
        'TotalAmount is amount after tax
        On Error Resume Next
        mLastError = ""
        Dim mInvoiceNo As String = ""
        Dim Inv As New FBR_Invoice

        Dim mItemList As New List(Of Item)
        Dim TotalTaxCharged1 As Single = 0
        Dim TotalBillAmt1 As Single = 0
        Dim row As DataGridViewRow
        For Each row In grdSales.Rows
            ' Rows showing an error and the grid's blank new-row line are left out of the invoice.
            If row.ErrorText = "" And Not row.IsNewRow Then
                Dim itm As New Item
                With itm
                    .ItemCode = row.Cells("itemid").Value
                    .ItemName = row.Cells("Descp").Value
                    .Quantity = row.Cells("qty1").Value
                    .PCTCode = Common.Get_FBR_PCTCode()
                    .TaxRate = row.Cells("taxper").Value

                    ' With amount1 = 120 and taxamt = 20, SaleValue is 100, TotalAmount 120 and
                    ' TaxCharged 20.
                    .SaleValue = row.Cells("amount1").Value - row.Cells("taxamt").Value
                    .TotalAmount = row.Cells("amount1").Value
                    .TaxCharged = row.Cells("taxamt").Value
                    .Discount = row.Cells("discamt1").Value

                    .FurtherTax = 0
                    .InvoiceType = InvoiceType
                    .RefUSIN = ""
                    ' These running sums are not used below; the invoice totals come from the
                    ' parameters.
                    TotalTaxCharged1 += .TaxCharged
                    TotalBillAmt1 += .TotalAmount
                End With
                mItemList.Add(itm)
            End If
        Next

        With Inv
            .POSID = Common.Get_FBR_POSID()
            ' USIN is an Integer, so the bill number string is converted, e.g. "0042" becomes 42.
            .USIN = BillNo.ToString
            ' The milliseconds are always the literal text .000.
            .DateTime = Format(Now, "yyyy-MM-dd HH:mm:ss.000")
            .BuyerNTN = ""
            .BuyerCNIC = ""
            .BuyerName = CustomerName
            .BuyerPhoneNumber = ""
            .TotalBillAmount = TotalBillAmt
            .TotalQuantity = TotalQty
            ' A bill of 1200 with 200 tax gives a TotalSaleValue of 1000.
            .TotalSaleValue = TotalBillAmt - TotalTaxCharged
            .TotalTaxCharged = TotalTaxCharged
            .Discount = Discount
            .FurtherTax = 0
            .PaymentMode = PaymentMode
            .RefUSIN = ""
            .InvoiceType = InvoiceType
            .Items = mItemList
        End With
        Dim iJson As String = JsonConvert.SerializeObject(Inv)
        Dim iResponse As String = PostResponse(iJson)
        Dim FBRResult As New FBR_Result

        ' If the post failed, iResponse is "" and Json.NET returns Nothing, so the next two lines
        ' raise and are skipped; the function then returns "".
        FBRResult = JsonConvert.DeserializeObject(Of FBR_Result)(iResponse)
        mInvoiceNo = FBRResult.InvoiceNumber
        mLastError = FBRResult.Errors
        Return mInvoiceNo
    End Function
    Function GetLastError() As String
        Return mLastError
    End Function
    Private Function PostResponse(ByVal pJson As String) As String
        Dim sURL As String
        sURL = Common.Get_FBR_REST_Uri

        Dim responsedata As String = ""
        Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(sURL)
        request.MaximumAutomaticRedirections = 7
        ' This limit is in kilobytes, so response headers may total 4 KB.
        request.MaximumResponseHeadersLength = 4

        request.Method = "POST"

        Try
            ' Characters outside ASCII, such as in a buyer name, are sent as '?'.
            Dim encoding As New System.Text.ASCIIEncoding() 'Use UTF8Encoding for XML data
            Dim postByteArray() As Byte = encoding.GetBytes(pJson)
            request.ContentType = "application/json"
            ' ContentLength must equal the number of bytes written to the request stream below.
            request.ContentLength = postByteArray.Length
            Dim postStream As IO.Stream = request.GetRequestStream()
            postStream.Write(postByteArray, 0, postByteArray.Length)
            postStream.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        ' Write and read errors are shown in a message box; in either case, whatever was read,
        ' often "", is returned.
        Try
            'Get Response
            Dim response As System.Net.HttpWebResponse = request.GetResponse()
            Dim responseStream As IO.Stream = response.GetResponseStream()
            Dim responseStreamReader As New IO.StreamReader(responseStream, System.Text.Encoding.UTF8)
            responsedata = responseStreamReader.ReadToEnd() ' read the response
            response.Close()
            responseStreamReader.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Return (responsedata)
    End Function

End Class

''' <summary>
''' GetFBRInvoiceNo never sets InvoiceNumber, so Json.NET sends it as null.
''' </summary>
Public Class FBR_Invoice
    Property InvoiceNumber As String
    Property POSID As Integer
    Property USIN As Integer
    Property DateTime As String
    Property BuyerNTN As String
    Property BuyerCNIC As String
    Property BuyerName As String
    Property BuyerPhoneNumber As String
    Property TotalBillAmount As Decimal
    Property TotalQuantity As Decimal
    Property TotalSaleValue As Decimal
    Property TotalTaxCharged As Decimal
    Property Discount As Decimal
    Property FurtherTax As Decimal
    Property PaymentMode As Integer
    Property RefUSIN As Object
    Property InvoiceType As Integer
    Property Items As List(Of Item)
End Class

''' <summary>
''' One entry is made for each grid row kept; totals are per line, after tax.
''' </summary>
Public Class Item
    Property ItemCode As String
    Property ItemName As String
    Property Quantity As Decimal
    Property PCTCode As String
    Property TaxRate As Decimal
    Property SaleValue As Decimal
    Property TotalAmount As Decimal
    Property TaxCharged As Decimal
    Property Discount As Decimal
    Property FurtherTax As Decimal
    Property InvoiceType As Integer
    Property RefUSIN As String
End Class
Public Class FBR_Result
    Property InvoiceNumber As String
    Property Code As String
    Property Response As String
    ''' <summary>
    ''' Kept as Object so any JSON value is accepted; GetFBRInvoiceNo converts it to the string that
    ''' GetLastError returns.
    ''' </summary>
    Property Errors As Object
End Class
