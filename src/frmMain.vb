''' <summary>
''' Main window of the application. On load it shows session details, opens a dashboard and builds
''' the navigation tree from the AppMenu resource, keeping only child entries the user has rights
''' to. It then reopens top-level groups according to saved settings. Codes typed in txtTCode or
''' double-clicked in the tree go through OpenTCode, and the text it returns appears in sBar. When
''' the form closes after the user confirms, it saves each group's expanded state, writes a "Log
''' Out" user-log entry and closes frmSplash.
''' </summary>
Public Class frmMain
    Private Sub ExitApplicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitApplicationToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        On Error Resume Next
        frmAbout.Show()
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Only top-level nodes are saved, under their Name in the "Menu" section. frmMain_Load
        ' reads the same keys back. Because of On Error Resume Next, a failed save does not stop
        ' the log entry or the splash close.
        For Each oNode As TreeNode In tvMain.Nodes
            SaveSetting("NorvaRix", "Menu", oNode.Name, oNode.IsExpanded)
        Next

        mSecurity.AddUserLog(mSession.UserID, "Log Out")

        frmSplash.Close()
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Setting Cancel keeps the window open, so frmMain_FormClosed and its logout entry do not
        ' run.
        If MsgBox("Are you sure to exit application?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.No Then e.Cancel = True
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        With mSession
            lblUser.Text = "Company Name: " & .CompanyName & vbNewLine & "Logon User: " & .UserID & " (" & .UserName & ")" & vbNewLine & "Logon Time: " & Now & vbNewLine & "Database: " & DatabaseName()
        End With

        Dim Dt As New DataTable
        ' Only the first appsetup row is used, for the title. With no rows the title keeps its
        ' designer text.
        Dt = mSession.GetData("select * from appsetup")

        If Dt.Rows.Count > 0 Then
            With Dt.Rows(0)
                Me.Text = Me.Text & " - " & .Item("CompanyName").ToString & " (" & Common.Version() & ")"
            End With
        End If

        ' The dashboard is chosen before the tree is built. Without the DBD right, this shows
        ' Dashboard2 instead.
        btnDashboard_Click(Nothing, Nothing)

        ' The tree stays hidden while it fills. The DoEvents call in the loop lets lblWait
        ' repaint.
        lblWait.Visible = True
        tvMain.Visible = False
        tvMain.Nodes.Clear()

        Dim oEntries(), oFields() As String
        Dim iNode As Integer

        ' Each "|"-separated entry is "parent,name,text,imageIndex" after line breaks are removed.
        ' For example, ",M01,Master,0" is a root and "M01,M0101,Items,3" is its child. Entries
        ' without exactly four fields are skipped, such as the empty text after a final "|".
        oEntries = Split(My.Resources.AppMenu, "|")

        For Each i As String In oEntries
            Application.DoEvents()

            oFields = Split(i.Replace(vbCrLf, ""), ",")
            If oFields.Count = 4 Then
                Dim NewNode As New TreeNode
                NewNode.Name = oFields(1)
                NewNode.Text = oFields(2)
                NewNode.ImageIndex = oFields(3)
                ' Roots are added with no rights check. Child entries need CheckRights on their
                ' own name.
                If oFields(0) = "" Then
                    tvMain.Nodes.Add(NewNode)
                Else
                    If mSecurity.CheckRights(NewNode.Name) Then
                        ' Find searches the whole tree by Name, so a parent must appear earlier in
                        ' the resource than its children. A child whose parent was not added is
                        ' dropped.
                        Dim Parents() As TreeNode = tvMain.Nodes.Find(oFields(0), True)
                        If NewNode.Name = "P01" Then
                            NewNode.Text = "Import from " & BackOffice()
                        End If
                        If NewNode.Name = "P02" Then
                            NewNode.Text = "Export to  " & BackOffice()
                        End If
                        ' Displayed text becomes "code - text", for example "M0101 - Items". Text
                        ' search matches against this combined form.
                        NewNode.Text = NewNode.Name & " - " & NewNode.Text
                        If Parents.Count > 0 Then
                            Parents(0).Nodes.Add(NewNode)
                        End If
                    End If
                End If
            End If
        Next


        ' Roots left with no permitted children are removed. The loop walks backwards so a removal
        ' does not shift the indexes still to be visited.
        For iNode = (tvMain.Nodes.Count - 1) To 0 Step -1
            If tvMain.Nodes(iNode).Nodes.Count = 0 Then tvMain.Nodes(iNode).Remove()
        Next

        For Each oNode As TreeNode In tvMain.Nodes
            ' SaveSetting stored the Boolean as "True" or "False". A group with no saved value
            ' defaults to expanded.
            If GetSetting("NorvaRix", "Menu", oNode.Name, "True") = "True" Then oNode.Expand()
        Next

        lblWait.Visible = False
        tvMain.Visible = True
    End Sub

    Private Sub tvMain_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvMain.NodeMouseDoubleClick
        ' The node's Name is its code. Root names are passed the same way.
        sBar.Text = OpenTCode(tvMain.SelectedNode.Name)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        sBar.Text = OpenTCode(txtTCode.Text)
        txtTCode.Text = ""
    End Sub

    Private Sub txtTCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            sBar.Text = OpenTCode(txtTCode.Text)
            txtTCode.Text = ""
            ' Handled marks the Enter key as dealt with after the code is opened and the box
            ' cleared.
            e.Handled = True
        End If
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        On Error Resume Next

        ' Only each root's descendants are tested, never the roots themselves.
        For Each oNode As TreeNode In tvMain.Nodes
            SearchTCode(oNode)
        Next
    End Sub

    Private Sub SearchTCode(ByVal parentNode As TreeNode)
        On Error Resume Next

        For Each t As TreeNode In parentNode.Nodes
            ' The match is a case-insensitive substring test on code or displayed text. An empty
            ' box matches every node.
            If t.Name.ToLower.Contains(txtTCode.Text.ToLower) Or t.Text.ToLower.Contains(txtTCode.Text.ToLower) Then
                tvMain.SelectedNode = t
                t.EnsureVisible()
                ' Exit For stops at the first matching sibling and skips its children. A later
                ' match found elsewhere in the recursion still replaces the selection, so the node
                ' left selected is the last one found.
                Exit For
            End If
            SearchTCode(t)
        Next
    End Sub

    Private Sub PasswordSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasswordSettingsToolStripMenuItem.Click
        ' Fixed menu codes open through OpenTCode like typed codes, but its returned text is not
        ' shown in sBar.
        OpenTCode("PS01")
    End Sub

    Private Sub UsersRoleMaintenanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsersRoleMaintenanceToolStripMenuItem.Click
        OpenTCode("SM02")
    End Sub

    Private Sub ChangePasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangePasswordToolStripMenuItem.Click
        OpenTCode("CS02")
    End Sub

    Private Sub ActivateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivateToolStripMenuItem.Click
        Common.Activate()
    End Sub

    Private Sub CreateActivationRequestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateActivationRequestToolStripMenuItem.Click
        On Error Resume Next
        With New frmActivation
            .StartPosition = FormStartPosition.CenterScreen
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        ' Runs each time the Help menu opens. All three activation items are enabled only while
        ' IsValidLicense returns False.
        ActivateToolStripMenuItem.Enabled = Not (IsValidLicense())
        CreateActivationRequestToolStripMenuItem.Enabled = ActivateToolStripMenuItem.Enabled
        OnlineActivationRequestToolStripMenuItem.Enabled = ActivateToolStripMenuItem.Enabled
    End Sub

    Private Sub OnlineActivationRequestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlineActivationRequestToolStripMenuItem.Click
        RequestActivation()
    End Sub

    Private Sub SaveMenuToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Opened in append mode, so each run adds another copy of the menu to Menu.txt.
        Dim oFile As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(ApplicationPath() & "\Menu.txt", True)

        For Each Node As TreeNode In tvMain.Nodes
            ' Written in the AppMenu entry format, two levels deep. Roots have an empty parent
            ' field. Node.Text is written as currently displayed, including the "code - " prefix.
            oFile.WriteLine("," & Node.Name & "," & Node.Text & "," & Node.ImageIndex & "|")
            For Each Child As TreeNode In Node.Nodes
                oFile.WriteLine(Node.Name & "," & Child.Name & "," & Child.Text & "," & Child.ImageIndex & "|")
            Next
        Next
        oFile.Close()
        Process.Start(ApplicationPath())
    End Sub

    Private Sub btnFindNext_Click(sender As Object, e As EventArgs) Handles btnFindNext.Click
        ' Matching as in SearchTCode, in the tree's order: the next match after the selected node,
        ' or the first one when none follows it or nothing is selected.
        Dim allNodes As New List(Of TreeNode)
        For Each oNode As TreeNode In tvMain.Nodes
            ListTCodes(oNode, allNodes)
        Next
        Dim isMatch = Function(t As TreeNode) t.Name.ToLower.Contains(txtTCode.Text.ToLower) Or t.Text.ToLower.Contains(txtTCode.Text.ToLower)
        ' Roots are not in allNodes, so with no selection or a root selected IndexOf gives -1 and
        ' the search starts at the beginning. Example: with list [A,B,C] and B selected (index 1),
        ' Skip(2) checks only C. If C fails, the next line wraps to the first match in the list.
        Dim nextNode As TreeNode = allNodes.Skip(allNodes.IndexOf(tvMain.SelectedNode) + 1).FirstOrDefault(isMatch)
        If nextNode Is Nothing Then nextNode = allNodes.FirstOrDefault(isMatch)
        If nextNode IsNot Nothing Then
            tvMain.SelectedNode = nextNode
            nextNode.EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Pre-order traversal, which matches the tree's top-to-bottom order below the roots.
    ''' </summary>
    Private Sub ListTCodes(ByVal parentNode As TreeNode, ByVal allNodes As List(Of TreeNode))
        For Each t As TreeNode In parentNode.Nodes
            allNodes.Add(t)
            ListTCodes(t, allNodes)
        Next
    End Sub


    Private Sub DatabaseSetupToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DatabaseSetupToolStripMenuItem1.Click
        On Error Resume Next
        ' Users who are not admins get no response.
        If mSecurity.IsAdminUser Then
            With New frmSetup
                .StartPosition = FormStartPosition.CenterScreen
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        OpenTCode("CS00")
    End Sub

    Private Sub btnDashboard_Click(sender As Object, e As EventArgs) Handles btnDashboard.Click
        On Error Resume Next

        ' Registers object DBD under "Main" the first time, before the rights check reads it.
        If Not mSecurity.UserObjectExists("DBD") Then mSecurity.InsertObject("DBD", "Dashboard", "Main")

        If Not mSecurity.CheckRights("DBD") Then
            btnFAV_Click(Nothing, Nothing)
            Exit Sub
        End If

        ' picBG hosts one view at a time. Clearing removes the previous dashboard before the new
        ' one fills the area.
        picBG.Controls.Clear()
        Dim oDashboard As New Dashboard
        picBG.Controls.Add(oDashboard)
        oDashboard.Dock = DockStyle.Fill
        oDashboard.Visible = True
    End Sub

    Private Sub tvMain_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvMain.AfterSelect

    End Sub

    Private Sub btnFAV_Click(sender As Object, e As EventArgs) Handles btnFAV.Click
        On Error Resume Next
        ' Same hosting pattern as btnDashboard_Click, without any rights check.
        picBG.Controls.Clear()
        Dim oDashboard As New Dashboard2
        picBG.Controls.Add(oDashboard)
        oDashboard.Dock = DockStyle.Fill
        oDashboard.Visible = True
    End Sub

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        On Error Resume Next
        Process.Start("calc")
    End Sub

    Private Sub btnCloseAll_Click(sender As Object, e As EventArgs) Handles btnCloseAll.Click
        On Error Resume Next
        ' Except compares by reference to keep the main and splash forms open. ToList takes a
        ' snapshot because closing a form changes OpenForms during the loop.
        Dim formsToClose = My.Application.OpenForms.Cast(Of Form).
        Except(New Form() {Me, frmSplash}).ToList()

        formsToClose.ForEach(Sub(form) form.Close())

    End Sub

    Private Sub OpenInstallationFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenInstallationFolderToolStripMenuItem.Click
        ' The path is wrapped in quotes so a startup folder containing spaces reaches explorer as
        ' one argument.
        Process.Start("explorer", """" & Application.StartupPath & """")
    End Sub
End Class
