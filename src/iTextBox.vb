Imports System.ComponentModel

Public Class iTextBox
    Inherits TextBox
    Private mNumericOnly As Boolean = False
    Private mFocused As Boolean
    Private mFormatNumber As Boolean = True
    ''' <summary>
    ''' True only while myFormatNumber is writing Text. LostFocus checks it to avoid starting
    ''' another format during that write.
    ''' </summary>
    Private IsTextChanging As Boolean = False
    Private mUpper As Boolean = False
    Private OldBackColor As Object
    Private OldForeColor As Object
    Private mTable As String = ""
    Private mCol As String = ""
    Private mToolTip As String = ""
    Private tt As New ToolTip
    Public Sub New()
    End Sub

    <System.ComponentModel.Category("NumericOnly")>
    <System.ComponentModel.Description("Only Numeric values are accepted if True.")>
    Public Property NumericOnly() As Boolean
        Get
            Return mNumericOnly
        End Get
        Set(value As Boolean)
            mNumericOnly = Value
            ' Numeric mode also right-aligns the text, and turning it off sets alignment to left
            ' regardless of the earlier setting.
            If mNumericOnly Then
                TextAlign = HorizontalAlignment.Right
            Else
                TextAlign = HorizontalAlignment.Left
            End If
        End Set
    End Property
    <System.ComponentModel.Category("FormatNumber")>
    <System.ComponentModel.Description("Format the number as #,### (example 9,999.99).")>
    Public Property FormatNumber() As Boolean
        Get
            Return mFormatNumber
        End Get
        Set(value As Boolean)
            mFormatNumber = value
        End Set
    End Property
    <System.ComponentModel.Category("UpperCase")>
    <System.ComponentModel.Description("Format the text to upper case.")>
    Public Property UpperCase() As Boolean
        Get
            Return mUpper
        End Get
        Set(value As Boolean)
            mUpper = value
        End Set
    End Property
    Public ReadOnly Property Value As Double
        Get
            ' Converts Text to Double by implicit conversion, so under a culture with comma
            ' grouping, 1,234.50 reads back as 1234.5. An empty box gives 0, and On Error Resume
            ' Next turns text that cannot convert into 0 as well.
            On Error Resume Next
            Dim o As Double = 0
            If Me.Text <> "" Then o = Me.Text
            Return o
        End Get
    End Property


    <System.ComponentModel.Category("NavigationTable")>
    <System.ComponentModel.Description("This value will be used to navigate and return values. Navigation Column to use also.")>
    Public Property NavigationTable() As String
        Get
            Return mTable
        End Get
        Set(value As String)
            mTable = value
        End Set
    End Property

    <System.ComponentModel.Category("NavigationColumn")>
    <System.ComponentModel.Description("This will fill value on navigation buttons.")>
    Public Property NavigationColumn() As String
        Get
            Return mCol
        End Get
        Set(value As String)
            mCol = value
        End Set
    End Property

    Public Property ToolTipText() As String
        Get
            Return mToolTip
        End Get
        Set(value As String)
            mToolTip = value
            ' Each assignment reconfigures the shared balloon tooltip to appear with no delay and
            ' registers the text for this control, replacing any earlier text.
            tt.InitialDelay = 0
            tt.ShowAlways = True
            tt.IsBalloon = True
            tt.SetToolTip(Me, mToolTip)
        End Set
    End Property

    Private Sub iTextBox_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        Try
            OldBackColor = BackColor
            OldForeColor = ForeColor
            ' Selects all text only when focus arrives with no mouse button held, such as by Tab,
            ' so a click can still place the caret.
            If Control.MouseButtons = MouseButtons.None Then SelectAll()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub iTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter and Down move focus forward, and Up moves it back, by sending Tab or Shift+Tab
            ' keystrokes.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                SendKeys.Send("{TAB}")
                e.Handled = True
            End If
            If e.KeyCode = Keys.Up Then
                SendKeys.Send("+{TAB}")
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub iTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            ' In numeric mode only digits, backspace and the period (character code 46) get
            ' through, so a minus sign or comma is refused. Enter is marked handled in every mode,
            ' since KeyDown has already turned it into Tab.
            If (mNumericOnly) Then
                'Allow Backspace Only if Not Numeric
                If (Asc(e.KeyChar)) <> Keys.Back _
                    AndAlso Not (IsNumeric(e.KeyChar)) _
                    AndAlso Not (Asc(e.KeyChar)) = 46 Then e.Handled = True
            End If
            If (Asc(e.KeyChar)) = (Keys.Enter) Then e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub iTextBox_LostFocus(sender As Object, e As System.EventArgs) Handles Me.LostFocus
        On Error Resume Next
        ' Formats the number on leaving the box, unless myFormatNumber is in the middle of writing
        ' Text.
        If IsTextChanging Then Exit Sub
        If mNumericOnly = True And mFormatNumber = True Then
            myFormatNumber()
        End If
    End Sub


    Private Sub iTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles Me.TextChanged
        On Error Resume Next

        ' While the box is unfocused, text set by code in numeric mode is formatted immediately,
        ' so assigned values appear formatted without the user entering the box.
        If mNumericOnly = True And Me.Focused = False And mFormatNumber Then
            myFormatNumber()
        End If
        If mNumericOnly = False And mUpper = True Then
            ' Replacing Text moves the caret, so its position is saved and restored around
            ' upper-casing. Numeric mode skips upper-casing.
            Dim previousSelection As Integer = Me.SelectionStart
            Me.Text = UCase(Me.Text)
            Me.SelectionStart = previousSelection
        End If

    End Sub

    Private Sub myFormatNumber()
        Try
            If Me.Text = String.Empty Then Exit Sub
            IsTextChanging = True
            ' Uses the mSession.Decimals count unless the text already has digits after a period;
            ' their count wins. For example, 12.345 keeps 3 decimals and gives 12.345, while 1234
            ' with Decimals at 2 gives 1,234.00. A trailing period with no digits keeps the
            ' default.
            Dim xDecimal As Integer = mSession.Decimals
            Dim pos As Integer = Me.Text.IndexOf(".")
            If pos > 0 Or InStr(Me.text, ".") > 0 Then
                Dim str As String
                str = Me.Text.Substring(pos + 1)
                If str.Length > 0 Then
                    xDecimal = str.Length
                End If
            End If
            Me.Text = Strings.FormatNumber(Me.Text, xDecimal)
            IsTextChanging = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Navigate(index As Integer)
        On Error Resume Next
        ' Sets Text to the first, previous, next or last value of the navigation column for index
        ' 0 to 3. Values are compared as text after doubling quotes. With no table or column set
        ' it does nothing, and when no further row exists, Text is left unchanged.
        If mTable = "" Or mCol = "" Then Exit Sub
        Dim o As New DataTable
        Dim sql = "select top 1 " & mCol & " from " & mTable
        Select Case index
            Case 0 'First 
                sql += " order by " & mCol
            Case 1 'Previous
                sql += " where " & mCol & "<'" & Me.Text.Replace("'", "''") & "' order by " & mCol & " desc"
            Case 2 'Next
                sql += " where " & mCol & ">'" & Me.Text.Replace("'", "''") & "' order by " & mCol
            Case 3 'Last
                sql += " order by " & mCol & " desc "
        End Select
        o = mSession.GetData(sql)
        If o.Rows.Count > 0 Then
            Me.Text = o.Rows(0).Item(0).ToString
        End If
    End Sub
End Class
