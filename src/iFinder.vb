Imports System.Data.SqlClient
Public Class iFinder
    Private m_Connection As SqlConnection

    Private m_ReturnFieldValues() As String
    Private m_ReturnFieldIDs() As String
    Private m_TableOrView As String = ""
    Private m_Caption As String
    Private m_Filter As String
    ''' <summary>
    ''' Created in the constructor and given this object through its mFinder field.
    ''' </summary>
    Private m_finder As frmFinder
    Private m_SQL As String = ""
    Private m_Owner As System.Windows.Forms.Form
    ''' <summary>
    ''' Shows the form modeless when Owner is the form named frmMain. Otherwise it shows modal,
    ''' owned by Owner, or unowned when no owner is set. In the modal cases control returns only
    ''' after the form closes.
    ''' </summary>
    Public Sub Finder()
        If m_Owner IsNot Nothing Then
            If m_Owner.Name = "frmMain" Then
                m_finder.Show()
            Else
                m_finder.ShowDialog(Owner)
            End If
        Else
            m_finder.ShowDialog()
        End If
    End Sub

    Friend Property Connection() As SqlConnection
        Get
            Return m_Connection
        End Get
        Set(Value As SqlConnection)
            m_Connection = Value
        End Set
    End Property
    Public Property Owner() As System.Windows.Forms.Form
        Get
            Return m_Owner
        End Get
        Set(Value As System.Windows.Forms.Form)
            m_Owner = Value
        End Set
    End Property
    ''' <summary>
    ''' Counts the value slots, giving 0 instead of failing when no values were ever assigned.
    ''' </summary>
    Public ReadOnly Property ReturnValues As Integer
        Get
            Dim xCount As Integer = 0
            If m_ReturnFieldValues IsNot Nothing Then xCount = m_ReturnFieldValues.Count
            Return xCount
        End Get
    End Property
    Public Property ReturnFieldValues() As String()
        Get
            Return m_ReturnFieldValues
        End Get
        Set(Value As String())
            m_ReturnFieldValues = Value
        End Set
    End Property
    Public Property ReturnFieldsIDs() As String()
        Get
            Return m_ReturnFieldIDs
        End Get
        Set(Value As String())
            m_ReturnFieldIDs = Value
            Try
                ' Resizes the value array to match the IDs and blanks every slot; three IDs give
                ' three empty strings. A Nothing array makes UBound throw, and the empty Catch
                ' leaves the values as they were.
                ReDim m_ReturnFieldValues(UBound(m_ReturnFieldIDs))
                Dim i As Integer
                For i = LBound(m_ReturnFieldIDs) To UBound(m_ReturnFieldIDs)
                    m_ReturnFieldValues(i) = ""
                Next
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public ReadOnly Property ReturnFieldIdsCount As Integer
        Get
            Return m_ReturnFieldIDs.Count
        End Get
    End Property
    Public Property SQL() As String
        Get
            Return m_SQL
        End Get
        Set(Value As String)
            m_SQL = Value
        End Set
    End Property
    Public Property TableOrView() As String
        Get
            Return m_TableOrView
        End Get
        Set(value As String)
            m_TableOrView = value
            ' A value containing "select" anywhere, in any case, is used as the full query. Any
            ' other value is treated as a table or view name and limited to 100 rows. Setting SQL
            ' afterwards overrides either result.
            If value.ToLower.Contains("select") Then
                m_SQL = value
            Else
                m_SQL = "select top 100 * from " & value
            End If
        End Set
    End Property
    Public Property Text() As String
        Get
            Return m_Caption
        End Get
        Set(Caption As String)
            m_Caption = Caption
        End Set
    End Property

    Public Property Filter As String
        Get
            Return m_Filter
        End Get
        Set(value As String)
            m_Filter = Value
        End Set
    End Property
    ''' <summary>
    ''' Creates the form and opens a connection from GetConnectionString immediately, so each
    ''' instance starts with an open connection. Any failure is swallowed, leaving the connection
    ''' closed or unset without notice.
    ''' </summary>
    Public Sub New()
        Try
            m_finder = New frmFinder
            m_finder.mFinder = Me
            m_Connection = New SqlConnection(GetConnectionString)
            If m_Connection.State = ConnectionState.Closed Then
                m_Connection.Open()
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
