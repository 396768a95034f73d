Public Class Dashboard2
    Private Sub btnD1_Click(sender As Object, e As EventArgs) Handles btnS01.Click
        OpenTCode("S01")
    End Sub

    ''' <summary>
    ''' Wired to btnS02, whose rights object is "S02".
    ''' </summary>
    Private Sub btnD2_Click(sender As Object, e As EventArgs) Handles btnS02.Click
        OpenTCode("S02")
    End Sub

    Private Sub btnD3_Click(sender As Object, e As EventArgs) Handles btnS03.Click
        OpenTCode("S03")
    End Sub

    Private Sub btnD4_Click(sender As Object, e As EventArgs) Handles btnV01.Click
        OpenTCode("V01")
    End Sub

    Private Sub btnD5_Click(sender As Object, e As EventArgs) Handles btnM04.Click
        OpenTCode("M04")
    End Sub

    Private Sub btnD6_Click(sender As Object, e As EventArgs) Handles btnM11.Click
        OpenTCode("M11")
    End Sub

    Private Sub btnD7_Click(sender As Object, e As EventArgs) Handles btnM10.Click
        OpenTCode("M10")
    End Sub

    Private Sub btnD8_Click(sender As Object, e As EventArgs) Handles btnM02.Click
        OpenTCode("M02")
    End Sub

    Private Sub btnD9_Click(sender As Object, e As EventArgs) Handles btnR02.Click
        OpenTCode("R02")
    End Sub

    Private Sub btnD10_Click(sender As Object, e As EventArgs) Handles btnR04.Click
        OpenTCode("R04")
    End Sub

    Private Sub btnD11_Click(sender As Object, e As EventArgs) Handles btnR06.Click
        OpenTCode("R06")
    End Sub

    Private Sub btnD12_Click(sender As Object, e As EventArgs) Handles btnR12.Click
        OpenTCode("R12")
    End Sub

    Private Sub Dashboard2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An error on one button does not stop the loop over the rest.
        On Error Resume Next
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is Button Then
                Dim btn As Button = DirectCast(ctrl, Button)
                ' Mid is 1-based, so this drops the "btn" prefix: "btnV01" gives "D4", "btnS02"
                ' gives "S02". Renaming a button changes which rights object is checked.
                Dim ObjName As String = Mid(btn.Name, 4)
                ' A button with no matching user object stays visible. Only registered objects the
                ' user lacks rights to are hidden.
                If mSecurity.UserObjectExists(ObjName) Then
                    If mSecurity.CheckRights(ObjName) = False Then
                        btn.Visible = False
                    End If
                End If
            End If
        Next
    End Sub
End Class
