''' <summary>
''' Holds the session, its security object and the forced-password-change flag, and opens jobs by
''' T-Code. OpenTCode normalises the code and maps it to a function that makes or fetches the job's
''' window. It checks the user's rights on that code through mSecurity, and only then builds the
''' target and shows it according to its kind. mSecurity must be set before the first call.
''' </summary>
Module modMain
    Public mSession As User = New User
    Public mSecurity As Security
    ''' <summary>
    ''' Cleared by frmChangePswd once a password change succeeds.
    ''' </summary>
    Public PasswordMustChanged As Boolean

    ''' <summary>
    ''' Opens the job of a T-Code when the user has rights to it and returns the status bar text.
    ''' </summary>
    Public Function OpenTCode(ByVal code As String) As String
        ' The code is trimmed and upper-cased first, so " s01 " and "S01" open the same job.
        code = code.Trim.ToUpper
        ' Lambdas delay creating or touching any form until the rights check has passed.
        Dim target As Func(Of Object)
        Select Case code
            Case "S01" : target = Function() New frmSales
            Case "S02" : target = Function() frmAdvance
            Case "S03" : target = Function() frmStockMove
            Case "S04" : target = Function() frmComplaints
            Case "V01" : target = Function() frmVisitors
            Case "M02" : target = Function() frmItems
            Case "M04" : target = Function() New frmData("Brands")
            Case "M10" : target = Function() New frmData("Users")
            Case "M11" : target = Function() frmBrandItems
            Case "M06" : target = Function() frmDiscUsers
            Case "MD06" : target = Function() frmCopyCB
            Case "R01" : target = Function() frmAdvancesList
            Case "R02" : target = Function() New iFinder With {.TableOrView = "mfv", .Text = "Items Listing", .Owner = frmMain}
            Case "R03" : target = Function() frmStockMoveSum
            Case "R04" : target = Function() frmStocks
            Case "R05" : target = Function() frmZReport
            Case "R06" : target = Function() New iFinder With {.TableOrView = "sales", .Text = "User Sales", .Owner = frmMain}
            Case "R07" : target = Function() frmTaxRpt
            Case "R10" : target = Function() frmBillPrint
            Case "R12" : target = Function() frmBarcodes
            Case "LOG" : target = Function() New iFinder With {.TableOrView = "AuditLog", .Text = "Audit Logging", .Owner = frmMain}
            Case "P01" : target = Function() frmImport
            Case "P02" : target = Function() frmExport
            Case "PS01" : target = Function() frmPswdOptions
            Case "SM01" : target = Function() New ucQuery
            Case "SM02" : target = Function() New frmSecurity(mSession)
            Case "SM03" : target = Function() New ucTable
            Case "CS00" : target = Function() frmOptions
            Case "CS01" : target = Function() frmSettings
            Case "CS02" : target = Function() New frmChangePswd
            ' An unknown code is reported before any rights check.
            Case Else : Return "T-Code " & code & " does not exist."
        End Select
        ' The T-Code itself is the object name that rights are checked against.
        If Not mSecurity.CheckRights(code) Then Return "You are not authorised to open " & code & "."

        Dim o As Object = target()
        ' o is typed as Object, so Finder, Show, Activate and Dock are late-bound calls.
        If TypeOf o Is iFinder Then
            o.Finder()
        ElseIf TypeOf o Is UserControl Then
            ' SM01 and SM03 take the place of the dashboard.
            frmMain.picBG.Controls.Clear()
            frmMain.picBG.Controls.Add(o)
            o.Dock = DockStyle.Fill
        Else
            o.Show()
            o.Activate()
        End If
        Return code & " opened."
    End Function
End Module
