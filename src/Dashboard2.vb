''' <summary>
''' Opens a screen for each button by passing a fixed T-Code string to OpenTCode, and on load hides
''' each button whose T-Code the current user has no rights to. The load check finds the T-Code from
''' the button's Tag, or from its name, and hides the button only when mSecurity knows that object
''' and CheckRights returns False, so codes that mSecurity does not know stay visible.
''' </summary>
Public Class Dashboard2
    Private Sub btnD1_Click(sender As Object, e As EventArgs) Handles btnD1.Click
        OpenTCode("S01")
    End Sub

    Private Sub btnS02_Click(sender As Object, e As EventArgs) Handles btnS02.Click
        OpenTCode("S02")
    End Sub

    Private Sub btnD3_Click(sender As Object, e As EventArgs) Handles btnD3.Click
        OpenTCode("S03")
    End Sub

    ''' <summary>
    ''' The code passed here is written out apart from the Tag used on load, so the two must match
    ''' for the rights check to cover the screen this button opens.
    ''' </summary>
    Private Sub btnD4_Click(sender As Object, e As EventArgs) Handles btnD4.Click
        OpenTCode("V01")
    End Sub

    Private Sub btnD5_Click(sender As Object, e As EventArgs) Handles btnD5.Click
        OpenTCode("M04")
    End Sub

    Private Sub btnD6_Click(sender As Object, e As EventArgs) Handles btnD6.Click
        OpenTCode("M11")
    End Sub

    Private Sub btnD7_Click(sender As Object, e As EventArgs) Handles btnD7.Click
        OpenTCode("M10")
    End Sub

    Private Sub btnD8_Click(sender As Object, e As EventArgs) Handles btnD8.Click
        OpenTCode("M02")
    End Sub

    Private Sub btnD9_Click(sender As Object, e As EventArgs) Handles btnD9.Click
        OpenTCode("R02")
    End Sub

    Private Sub btnD10_Click(sender As Object, e As EventArgs) Handles btnD10.Click
        OpenTCode("R04")
    End Sub

    Private Sub btnD11_Click(sender As Object, e As EventArgs) Handles btnD11.Click
        OpenTCode("R06")
    End Sub

    Private Sub btnD12_Click(sender As Object, e As EventArgs) Handles btnD12.Click
        OpenTCode("R12")
    End Sub

    Private Sub Dashboard2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any error, such as a failing security call, skips just that statement, so the button it
        ' concerns stays visible.
        On Error Resume Next
        ' Only direct children of the form are checked; buttons inside panels or group boxes are
        ' never reached.
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is Button Then
                Dim btn As Button = DirectCast(ctrl, Button)
                ' Mid is 1-based, so this drops the "btn" prefix: "btnS02" gives "S02". A button
                ' named by its position, such as btnD4, holds in Tag the T-Code it opens ("V01").
                Dim ObjName As String = Mid(btn.Name, 4)
                If btn.Tag IsNot Nothing Then ObjName = btn.Tag
                If mSecurity.UserObjectExists(ObjName) Then
                    If mSecurity.CheckRights(ObjName) = False Then
                        btn.Visible = False
                    End If
                End If
            End If
        Next
    End Sub
End Class
