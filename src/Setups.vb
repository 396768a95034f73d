''' <summary>
''' These classes hold settings, connection strings and password rules. Setup_Info, FBR_Info and
''' POS_Connections are plain property bags that MyXml reads and writes by reflection, so adding a
''' public property adds an XML element of the same name. PasswordSettings is different: its
''' constructor loads the first row of a database table into fields, and the getter methods read
''' those fields. Its Update overloads write changes back through the same adapter, so the
''' constructor must have filled the DataSet first. Failures in Update are reported through a 0/1
''' result, with the message kept for GetLastError.
''' </summary>
Public Class Setup_Info
    Inherits FBR_Info
    Property ID As Integer
    Property BranchID As Integer
    Property BranchName As String
    Property LOCATION As String
    Property Telephone As String
    Property BeginDate As Date
    Property EndDate As Date
    Property DocID As Integer
    Property SalesTax As Single
    Property RegistrationNo As String
    Property CreditPolicy As String
    Property DefaultDisc As Single
    Property NewDocID As Integer
    Property DefaultCustID As String
    Property CustPrefix As String
    Property HeaderText As String
    Property FooterText As String
    Property url As String
    Property TSCPrinter As String
    Property EnableRateEditing As Boolean
    Property InvoiceFormat As Integer
    Property ConfirmSave As Boolean
    Property AskPrint As Boolean
    Property ConsolidateItems As Boolean

End Class


''' <summary>
''' GetProperties on Setup_Info also returns these inherited public properties, so they are stored
''' in the same settings file.
''' </summary>
Public Class FBR_Info
    Property FBR_POSID As String
    Property FBR_POSCode As String
    Property FBR_Check As Boolean
    Property FBR_ZeroTax As Boolean
    Property FixTax As Boolean
    Property BackOffice As String
    Property FBR_PCTCode As String
    Property FBR_REST_Uri As String
End Class

Public Class POS_Connections

    ''' <summary>
    ''' Both properties are strings, because GetConnections assigns element text without conversion.
    ''' </summary>
    Property POS_Connection As String
    Property BackOffice_Connection As String

End Class

Public Class PasswordSettings
    ''' <summary>
    ''' The DataSet lives as long as the object, and GetData returns its table directly. Edits made
    ''' to that table are therefore what Update later writes.
    ''' </summary>
    Dim ds As New DataSet
    Dim cn As SqlClient.SqlConnection
    Dim adp As SqlClient.SqlDataAdapter
    Dim _lasterror As String = ""
    Dim _table As String = "PasswordSettings"

    Dim _MinLength As Integer
    Dim _NumUpper As Integer
    Dim _NumLower As Integer
    Dim _NumNumbers As Integer
    Dim _NumSpecial As Integer
    Dim _ExpiryDays As Integer
    Dim _LockoutThreshold As Integer
    Sub New(ByVal mUser As User)

        ' If the connection or query fails, execution continues and every rule field stays zero.
        On Error Resume Next

        cn = New SqlClient.SqlConnection(mUser.ConnectionString)
        cn.Open()
        adp = New SqlClient.SqlDataAdapter("SELECT * FROM " & _table, cn)
        ' The command builder generates the insert, update and delete commands for the adapter
        ' from its SELECT. Without it, adp.Update could not write changes.
        Dim CMB As New SqlClient.SqlCommandBuilder(adp)
        adp.Fill(ds, _table)
        ' Update opens the connection again when it needs it.
        cn.Close()
        ' Only the first row is used, so the table is treated as holding one set of rules.
        If ds.Tables(_table).Rows.Count > 0 Then
            With ds.Tables(_table).Rows(0)
                ' Each column is converted implicitly to Integer. A null value raises an error
                ' that the handler skips, leaving that field at zero.
                _MinLength = .Item("minlength")
                _NumUpper = .Item("numupper")
                _NumLower = .Item("numlower")
                _NumNumbers = .Item("numnumbers")
                _NumSpecial = .Item("numspecial")
                _ExpiryDays = .Item("expirydays")
                _LockoutThreshold = .Item("LockoutThreshold")
            End With
        End If
    End Sub

    Public Function GetData() As DataTable
        Return ds.Tables(_table)
    End Function

    Public Function MinLength() As Integer
        Return _MinLength
    End Function
    Public Function NumUpper() As Integer
        Return _NumUpper
    End Function
    Public Function NumLower() As Integer
        Return _NumLower
    End Function
    Public Function NumNumbers() As Integer
        Return _NumNumbers
    End Function
    Public Function NumSpecial() As Integer
        Return _NumSpecial
    End Function
    Public Function ExpiryDays() As Integer
        Return _ExpiryDays
    End Function
    Public Function LockoutThreshold() As Integer
        Return _LockoutThreshold
    End Function

    ''' <summary>
    ''' The result is 0 on success and 1 on failure, and the failure message is kept for
    ''' GetLastError.
    ''' </summary>
    Public Function Update(ByVal dt As DataTable) As Integer
        Update = 0
        Try
            ds.EndInit()
            adp.Update(dt)
        Catch ex As Exception
            _lasterror = ex.Message
            Update = 1
        End Try
    End Function

    ''' <summary>
    ''' The cached table is changed in place, either by adding a first row or by overwriting row 0.
    ''' The result of the other overload is then returned as Object.
    ''' </summary>
    Function Update(ByVal minLength As Integer, ByVal numUpper As Integer, ByVal numLower As Integer, ByVal numNumbers As Integer, ByVal numSpecial As Integer, ByVal expiryDays As Integer, ByVal LockoutThreshold As Integer)
        On Error Resume Next

        Dim dt As New DataTable
        dt = ds.Tables(_table)
        If dt.Rows.Count = 0 Then
            Dim dr As DataRow = dt.NewRow
            dr.Item("minlength") = minLength
            dr.Item("numupper") = numUpper
            dr.Item("numlower") = numLower
            dr.Item("numnumbers") = numNumbers
            dr.Item("numspecial") = numSpecial
            dr.Item("expirydays") = expiryDays
            dr.Item("LockoutThreshold") = LockoutThreshold
            dt.Rows.Add(dr)
        Else
            With dt.Rows(0)
                .Item("minlength") = minLength
                .Item("numupper") = numUpper
                .Item("numlower") = numLower
                .Item("numnumbers") = numNumbers
                .Item("numspecial") = numSpecial
                .Item("expirydays") = expiryDays
                .Item("LockoutThreshold") = LockoutThreshold
            End With
        End If
        Return Update(dt)


    End Function

    Function GetLastError() As String
        Return _lasterror
    End Function

End Class
