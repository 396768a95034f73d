Public Class frmSettings

    ''' <summary>
    ''' Path of the background file picked in this session; an empty string means Save leaves the
    ''' stored background bytes untouched.
    ''' </summary>
    Dim fileBG As String = ""
    Dim fileLogo As String = ""

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub



    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With Resume Next, each field loads on its own: a null picture column makes the CType to
        ' Byte() fail, leaving that box unchanged, and the next line still runs.
        On Error Resume Next
        Dim tb As New DataTable
        tb = mSession.GetData("select * from appsetup")
        ' Only the first appsetup row is read, so the settings are treated as a single record.
        If tb.Rows.Count > 0 Then
            Dim r As DataRow = tb.Rows(0)
            txtCompanyName.Text = r("CompanyName").ToString
            txtDecimals.Text = r("decimals").ToString
            picBG.Image = Common.BytesToImage(CType(r("bgimage"), Byte()), picBG.Width, picBG.Height)
            picLogo.Image = Common.BytesToImage(CType(r("companylogo"), Byte()), picLogo.Width, picLogo.Height)
        End If


    End Sub

    Private Sub btnBG_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnBG.LinkClicked
        On Error Resume Next
        With OpenFileDialog1
            ' Seeding FileName with the earlier pick means a cancelled dialog still holds that
            ' path, so the same file is simply reloaded rather than cleared.
            .FileName = fileBG
            .Filter = "Image Files|*.jpg;*.gif;*.bmp;*.tif|ALL Files|*.*"
            .FilterIndex = 1
            .ShowDialog()
            If .FileName <> "" Then
                fileBG = .FileName
                ' Going from file to bytes and back scales the preview to the box size, the same
                ' way stored images are shown on load.
                picBG.Image = Common.BytesToImage(Common.ImageToBytes(.FileName), picBG.Width, picBG.Height)

            End If
        End With
    End Sub

    Private Sub btnLogo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnLogo.LinkClicked
        On Error Resume Next
        With OpenFileDialog1
            .FileName = fileLogo
            .Filter = "Image Files|*.jpg;*.gif;*.bmp;*.tif|ALL Files|*.*"
            .FilterIndex = 1
            .ShowDialog()
            If .FileName <> "" Then
                fileLogo = .FileName
                picLogo.Image = Common.BytesToImage(Common.ImageToBytes(.FileName), picLogo.Width, picLogo.Height)

            End If
        End With
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim m As New MasterData(mSession, "AppSetup")
            Dim tb As New DataTable
            tb = m.GetData

            Dim r As DataRow = Nothing
            ' With an empty table a new row with id 1 is added, so the first Save creates the
            ' single settings record and later Saves edit it.
            If tb.Rows.Count = 0 Then
                r = tb.NewRow
                r("id") = 1
                tb.Rows.Add(r)
            Else
                r = tb.Rows(0)
            End If

            r("companyname") = txtCompanyName.Text
            r("decimals") = txtDecimals.Value

            ' The logo bytes are replaced only when a file was picked. Otherwise the stored logo
            ' survives the save even though the form only shows a preview.
            If fileLogo <> "" Then
                r("companylogo") = Common.ImageToBytes(fileLogo)
            End If
            If fileBG <> "" Then
                r("bgimage") = Common.ImageToBytes(fileBG)
            End If

            ' A nonzero result from Save counts as failure, and its last error becomes the message
            ' box text through the Catch.
            If m.Save(tb) <> 0 Then Throw New Exception(m.GetLastError)
            ' Runs only after a successful save, so the session picks up the new decimals value.
            mSession.RefreshDecimals()
            MsgBox("Data saved.", vbInformation + vbOKOnly, "Save")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "Save Error")
        End Try
    End Sub

    Private Sub btnResetLogo_Click(sender As Object, e As EventArgs) Handles btnResetLogo.Click
        mSession.ExecuteNonQuery("update appsetup set companylogo=null, bgimage=null")
        ' The picked files are forgotten, so a later Save keeps the pictures cleared.
        fileLogo = ""
        fileBG = ""
        picLogo.Image = Nothing
        picBG.Image = Nothing
        ' Reloading after the update leaves both picture columns null, so the image lines fail
        ' quietly and the boxes stay empty while the text fields refresh.
        frmSettings_Load(Nothing, Nothing)
    End Sub

    Private Sub picLogo_DoubleClick(sender As Object, e As EventArgs) Handles picLogo.DoubleClick
        With SaveFileDialog1
            .Filter = "JPG files|*.jpg|GIF files|*.gif|BMP files|*.bmp|ALL Files|*.*"
            .FilterIndex = 0
            ' A cancelled dialog exits before anything is written.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            If .FileName <> "" AndAlso picLogo.Image IsNot Nothing Then
                picLogo.Image.Save(.FileName)
            End If
        End With
    End Sub

    Private Sub picBG_DoubleClick(sender As Object, e As EventArgs) Handles picBG.DoubleClick
        With SaveFileDialog1
            .Filter = "JPG files|*.jpg|GIF files|*.gif|BMP files|*.bmp|ALL Files|*.*"
            .FilterIndex = 0
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            If .FileName <> "" AndAlso picBG.Image IsNot Nothing Then
                picBG.Image.Save(.FileName)
            End If
        End With
    End Sub
End Class
