Public Module Setup
    Public Const EncryptionKey As String = "NorvaRix POS Setup"
    Public Function BranchID() As Integer
        Return mSession.GetData("select BranchID from setup").Rows(0).Item(0)
    End Function
    Public Function CreditPolicy() As Double
        Return mSession.GetData("select isnull(CreditPolicy,0) from setup").Rows(0).Item(0)
    End Function
    ''' <summary>
    ''' Called by User.Login before the session holds its connection string, so it connects
    ''' through Common.GetConnectionString. appsetup holds one row; "" when it cannot be read.
    ''' </summary>
    Public Function GetCompanyName(ByVal companyID As String) As String
        Dim dt As New DataTable
        Try
            Using da As New SqlClient.SqlDataAdapter("select CompanyName from appsetup", Common.GetConnectionString)
                da.Fill(dt)
            End Using
        Catch ex As Exception
        End Try
        If dt.Rows.Count > 0 Then Return dt.Rows(0).Item(0).ToString
        Return ""
    End Function
End Module
