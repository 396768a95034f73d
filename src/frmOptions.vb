' Loads shop settings into the form from two places, the Setup_Info object that GetSetupInfo
' returns and the first rows of the setup and appsetup tables, and writes them back when Save is
' clicked. Save writes the setup row first, then copies every control into a new Setup_Info for
' MyXml.Save, then stores the company name, decimals and any newly picked images in appsetup. The
' fields fileLogo and fileBG are shared by the two image pickers, SaveCompanySetup and the reset
' button. An empty path there means the stored image is left as it is. Load Template refills most
' controls from MyXml.GetData without saving anything.
Imports System.Drawing.Printing

Public Class frmOptions
    ''' <summary>
    ''' Path of the background image picked in this session. While it is empty, SaveCompanySetup
    ''' leaves the bgimage column untouched, and the reset button sets it back to empty.
    ''' </summary>
    Dim fileBG As String = ""
    Dim fileLogo As String = ""

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failing line is skipped and loading carries on. For
        ' example, a DBNull column that cannot be converted to a string for a text box leaves that
        ' control at its designer value.
        On Error Resume Next
        cboPrinter.Items.Clear()

        'Collect Installed Printers
        For Each sPrint As String In PrinterSettings.InstalledPrinters
            cboPrinter.Items.Add(sPrint)
            cboTSC.Items.Add(sPrint)
        Next

        Dim si As Setup_Info = New Setup_Info
        si = GetSetupInfo()

        ' Each entry's position is the stored InvoiceFormat value: 0 is "Default" and 6 is "Bill
        ' without Header". SaveSettings writes SelectedIndex back, so reordering or inserting
        ' entries changes the meaning of values already saved. An out-of-range stored value makes
        ' SelectedIndex throw, the line is skipped, and no format is selected.
        With Me.cboInvFormat
            .Items.Clear()
            .Items.Add("Default")
            .Items.Add("Default 2 - FBR")
            .Items.Add("Direct Print")
            .Items.Add("Invoice")
            .Items.Add("Simple Bill")
            .Items.Add("Bill with Remarks")
            .Items.Add("Bill without Header")
            .SelectedIndex = si.InvoiceFormat
        End With
        Me.txtFBRPOSCode.Text = si.FBR_POSCode
        Me.txtFBRPOSId.Text = si.FBR_POSID
        Me.chkFBR.Checked = si.FBR_Check
        Me.chkFixTax.Checked = si.FixTax
        Me.cboBackOffice.Text = si.BackOffice
        ' The receipt printer name travels in the url member of Setup_Info, and SaveSettings
        ' writes it back to the same member.
        Me.cboPrinter.Text = si.url
        Me.chkConfirm.Checked = si.ConfirmSave
        Me.chkAskPrint.Checked = si.AskPrint
        Me.chkCItems.Checked = si.ConsolidateItems
        Me.chkFBR0.Checked = si.FBR_ZeroTax
        Me.txtPCT.Text = si.FBR_PCTCode
        Me.chkEnableRate.Checked = si.EnableRateEditing
        Me.txtRestUrl.Text = si.FBR_REST_Uri

        Dim dt As DataTable = New DataTable
        ' Only the first row of setup is read. If the table is empty, these controls keep their
        ' designer values.
        dt = mSession.GetData("select * from setup")

        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                IDTextBox.Text = .Item("ID")
                BranchIDTextBox.Text = .Item("BranchID")
                BranchNameTextBox.Text = .Item("BranchName")
                LOCATIONTextBox.Text = .Item("LOCATION")
                TelephoneTextBox.Text = .Item("Telephone")
                BeginDateDateTimePicker.Value = .Item("BeginDate")
                EndDateDateTimePicker.Value = .Item("EndDate")
                DocIDTextBox.Text = .Item("DocID")
                SalesTaxTextBox.Text = .Item("SalesTax")
                RegistrationNoTextBox.Text = .Item("RegistrationNo")
                CreditPolicyTextBox.Text = .Item("CreditPolicy")
                DefaultDiscTextBox.Text = .Item("DefaultDisc")
                NewDocIDTextBox.Text = .Item("NewDocID")
                DefaultCustIDTextBox.Text = .Item("DefaultCustID")
                CustPrefixTextBox.Text = .Item("CustPrefix")
                HeaderTextTextBox.Text = .Item("HeaderText")
                FooterTextTextBox.Text = .Item("FooterText")
                ' cboTSC is filled from the database row, while cboPrinter above comes from
                ' Setup_Info.
                cboTSC.Text = .Item("TSCPrinter")

            End With
        End If
        ' ToString turns a DBNull company name or decimals value into an empty string. DirectCast
        ' of a DBNull image to Byte() throws, so that picture is skipped and stays empty.
        dt = mSession.GetData("select * from appsetup")
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                txtCompanyName.Text = .Item("CompanyName").ToString
                txtDecimals.Text = .Item("decimals").ToString
                picBG.Image = BytesToImage(DirectCast(.Item("bgimage"), Byte()), picBG.Width, picBG.Height)
                picLogo.Image = BytesToImage(DirectCast(.Item("companylogo"), Byte()), picLogo.Width, picLogo.Height)

            End With

        End If
        ' When IsValidLicense returns True, the company name cannot be edited here, although
        ' SaveCompanySetup still writes the field's current text.
        If IsValidLicense() Then
            txtCompanyName.ReadOnly = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order of work is the setup table, then the XML settings file, then company data, then
    ''' closing. A failed table save shows its error and the form stays open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error Resume Next
        Dim dt As DataTable = New DataTable
        Dim setup As MasterData = New MasterData(mSession, "Setup")

        dt = mSession.GetData("select * from setup")
        Dim drow As DataRow
        If dt.Rows.Count > 0 Then
            drow = dt.Rows(0)
        Else
            drow = dt.NewRow
            drow.Item("id") = 1
            dt.Rows.Add(drow)
        End If
        With drow
            .Item("ID") = Me.IDTextBox.Text
            .Item("BranchID") = Me.BranchIDTextBox.Text
            .Item("BranchName") = Me.BranchNameTextBox.Text
            .Item("LOCATION") = Me.LOCATIONTextBox.Text
            .Item("Telephone") = Me.TelephoneTextBox.Text
            .Item("BeginDate") = Me.BeginDateDateTimePicker.Value
            .Item("EndDate") = Me.EndDateDateTimePicker.Value
            .Item("DocID") = Me.DocIDTextBox.Text
            .Item("SalesTax") = Me.SalesTaxTextBox.Text
            .Item("RegistrationNo") = Me.RegistrationNoTextBox.Text
            .Item("CreditPolicy") = Me.CreditPolicyTextBox.Text
            .Item("DefaultDisc") = Me.DefaultDiscTextBox.Text
            .Item("NewDocID") = Me.NewDocIDTextBox.Text
            .Item("DefaultCustID") = Me.DefaultCustIDTextBox.Text
            .Item("CustPrefix") = Me.CustPrefixTextBox.Text
            .Item("HeaderText") = Me.HeaderTextTextBox.Text
            .Item("FooterText") = Me.FooterTextTextBox.Text
            .Item("TSCPrinter") = Me.cboTSC.Text
        End With

        ' A non-zero result from MasterData.Save counts as failure. SaveSettings and
        ' SaveCompanySetup each catch and show their own errors, and the form closes after them
        ' either way.
        If setup.Save(dt) <> 0 Then MsgBox(setup.GetLastError, MsgBoxStyle.Critical, "Save Error") : Exit Sub
        SaveSettings()
        SaveCompanySetup()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads appsetup through MasterData so the same table goes back to app.Save. If the table is
    ''' empty, a row with id 1 is created. A non-zero Save result is turned into an exception, so it
    ''' reaches the same message box as any other error.
    ''' </summary>
    Private Sub SaveCompanySetup()
        Try
            Dim app As MasterData = New MasterData(mSession, "AppSetup")
            Dim dt As DataTable = New DataTable
            dt = app.GetData
            Dim DRow As DataRow = Nothing
            If dt.Rows.Count = 0 Then
                DRow = dt.NewRow
                DRow("id") = 1
                dt.Rows.Add(DRow)
            Else
                DRow = dt.Rows(0)
            End If
            DRow("companyname") = txtCompanyName.Text
            DRow("decimals") = txtDecimals.Value
            ' Images are replaced only when a file was picked this session. Otherwise the bytes
            ' already in the row are kept, which after a reset are null.
            If fileLogo <> "" Then DRow("companylogo") = ImageToBytes(fileLogo)
            If fileBG <> "" Then DRow("bgimage") = ImageToBytes(fileBG)

            If app.Save(dt) <> 0 Then Throw New Exception(app.GetLastError)
            ' Runs only after a successful save, so the session picks up the new decimals value.
            ' On failure it is skipped.
            mSession.RefreshDecimals()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Error")
        End Try
    End Sub

    Private Sub chkFBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The zero-tax option can be changed only while FBR is checked. Its checked state survives
        ' being disabled and is still saved by SaveSettings.
        chkFBR0.Enabled = chkFBR.Checked
    End Sub

    ''' <summary>
    ''' Builds a complete Setup_Info from the controls, including the fields that also live in the
    ''' setup table, and hands it to MyXml.Save. btnLoadTemplate later reads the same data back
    ''' through MyXml.GetData.
    ''' </summary>
    Private Sub SaveSettings()
        Try

            Dim si As Setup_Info = New Setup_Info
            With si
                .ID = IDTextBox.Text
                .BranchID = BranchIDTextBox.Text
                .BranchName = BranchNameTextBox.Text
                .LOCATION = Me.LOCATIONTextBox.Text
                .Telephone = Me.TelephoneTextBox.Text
                .BeginDate = Me.BeginDateDateTimePicker.Value
                .EndDate = Me.EndDateDateTimePicker.Value
                ' Val reads only the leading number, so "12A" gives 12 and text with no number
                ' gives 0. CInt then rounds, so "7.5" becomes 8.
                .DocID = CInt(Val(Me.DocIDTextBox.Text))

                .SalesTax = Me.SalesTaxTextBox.Text
                .RegistrationNo = Me.RegistrationNoTextBox.Text
                .CreditPolicy = Me.CreditPolicyTextBox.Text
                .DefaultDisc = Me.DefaultDiscTextBox.Text
                .NewDocID = Me.NewDocIDTextBox.Text
                .DefaultCustID = Me.DefaultCustIDTextBox.Text
                .CustPrefix = Me.CustPrefixTextBox.Text
                .HeaderText = Me.HeaderTextTextBox.Text
                .FooterText = Me.FooterTextTextBox.Text
                .url = Me.cboPrinter.Text
                .TSCPrinter = Me.cboTSC.Text
                .FBR_POSID = Me.txtFBRPOSId.Text
                .FBR_POSCode = Me.txtFBRPOSCode.Text
                .FBR_Check = Me.chkFBR.Checked
                .FBR_ZeroTax = Me.chkFBR0.Checked
                ' SelectedIndex is -1 when nothing is selected, and that value is stored as is.
                .InvoiceFormat = Me.cboInvFormat.SelectedIndex
                .FixTax = Me.chkFixTax.Checked
                .BackOffice = Me.cboBackOffice.Text
                .FBR_PCTCode = txtPCT.Text
                .EnableRateEditing = chkEnableRate.Checked
                .FBR_REST_Uri = txtRestUrl.Text
                .ConfirmSave = chkConfirm.Checked
                .AskPrint = chkAskPrint.Checked
                .ConsolidateItems = chkCItems.Checked

            End With

            Dim x As MyXml = New MyXml
            x.Save(si)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the values stored through MyXml into the controls only, and nothing is saved until
    ''' Save. The invoice format and the confirm, ask-print and consolidate check boxes are not
    ''' refilled. There is no error handler here, so an exception stops the copy part way and the
    ''' closing message is not shown.
    ''' </summary>
    Private Sub btnLoadTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadTemplate.Click
        Dim sinfo As Setup_Info = New Setup_Info
        Dim xml As MyXml = New MyXml
        sinfo = xml.GetData
        With sinfo
            Me.IDTextBox.Text = .ID
            Me.BranchIDTextBox.Text = .BranchID
            Me.BranchNameTextBox.Text = .BranchName
            Me.LOCATIONTextBox.Text = .LOCATION
            Me.TelephoneTextBox.Text = .Telephone
            Me.BeginDateDateTimePicker.Value = .BeginDate
            Me.EndDateDateTimePicker.Value = .EndDate
            Me.DocIDTextBox.Text = .DocID
            Me.SalesTaxTextBox.Text = .SalesTax
            Me.RegistrationNoTextBox.Text = .RegistrationNo
            Me.CreditPolicyTextBox.Text = .CreditPolicy
            Me.DefaultDiscTextBox.Text = .DefaultDisc
            Me.NewDocIDTextBox.Text = .NewDocID
            Me.DefaultCustIDTextBox.Text = .DefaultCustID
            Me.CustPrefixTextBox.Text = .CustPrefix
            Me.HeaderTextTextBox.Text = .HeaderText
            Me.FooterTextTextBox.Text = .FooterText
            Me.cboPrinter.Text = .url
            Me.cboTSC.Text = .TSCPrinter
            Me.txtFBRPOSId.Text = .FBR_POSID
            Me.txtFBRPOSCode.Text = .FBR_POSCode
            Me.chkFBR.Checked = .FBR_Check
            Me.chkFBR0.Checked = .FBR_ZeroTax
            Me.chkFixTax.Checked = .FixTax
            Me.cboBackOffice.Text = .BackOffice
            Me.txtPCT.Text = .FBR_PCTCode
            Me.chkEnableRate.Checked = .EnableRateEditing
            Me.txtRestUrl.Text = .FBR_REST_Uri

        End With
        MsgBox("Settings fetched from settings.xml file.", MsgBoxStyle.Information, "Load Templates")
    End Sub

    Private Sub btnLogo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnLogo.LinkClicked
        On Error Resume Next
        ' FileName starts at the previous pick. If the dialog is cancelled, FileName keeps that
        ' value, so an empty start changes nothing and an earlier pick is simply read again. The
        ' preview goes through ImageToBytes and BytesToImage to fit the box, just as the load
        ' handler does.
        With Me.OpenFileDialog1
            .FileName = Me.fileLogo
            .Filter = "Image Files|*.jpg;*.gif;*.bmp;*.tif|ALL Files|*.*"
            .FilterIndex = 1
            .ShowDialog()
            If .FileName <> "" Then
                ' fileLogo is set before the preview is built. If building the preview fails and
                ' is skipped, Save still reads this file.
                Me.fileLogo = .FileName
                Me.picLogo.Image = BytesToImage(ImageToBytes(.FileName), Me.picLogo.Width, Me.picLogo.Height)
            End If
        End With
    End Sub

    Private Sub btnBG_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnBG.LinkClicked
        On Error Resume Next
        ' Works like the logo picker but for the background image, sharing the same dialog.
        ' FileName is reset from fileBG each time, so the two picks do not mix.
        With Me.OpenFileDialog1
            .FileName = Me.fileBG
            .Filter = "Image Files|*.jpg;*.gif;*.bmp;*.tif|ALL Files|*.*"
            .FilterIndex = 1
            .ShowDialog()
            If .FileName <> "" Then
                Me.fileBG = .FileName
                Me.picBG.Image = BytesToImage(ImageToBytes(.FileName), Me.picBG.Width, Me.picBG.Height)
            End If
        End With
    End Sub

    ''' <summary>
    ''' This clears both images in the database at once, without waiting for Save, and forgets the
    ''' picked files so a later Save keeps them cleared.
    ''' </summary>
    Private Sub btnResetLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetLogo.Click
        On Error Resume Next
        ' The update has no WHERE clause, so every appsetup row loses both images. If the update
        ' fails, On Error Resume Next still clears the paths and pictures below.
        mSession.ExecuteNonQuery("update appsetup set companylogo=null, bgimage=null")
        fileLogo = ""
        fileBG = ""
        Me.picLogo.Image = Nothing
        Me.picBG.Image = Nothing
    End Sub
End Class
