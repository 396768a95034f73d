' The tree menu from AppMenu, T-Codes through OpenTCode, xGridNumCol's accepted characters.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MainWindowTests
    <SetUp>
    Public Sub Db()
        ' Opens the test database with "mw" before every test.
        TestDb.Open("mw")
    End Sub

    Private Shared Function MenuCodes() As IEnumerable(Of String)
        ' AppMenu entries are split on "|", stripped of line breaks and split on commas; only
        ' entries of exactly four fields with a non-empty first field count, and their second
        ' field is the code.
        Return Split(NorvaRix.My.Resources.AppMenu, "|").Select(Function(e) Split(e.Replace(vbCrLf, ""), ",")).
            Where(Function(x) x.Length = 4 AndAlso x(0) <> "").Select(Function(x) x(1))
    End Function

    Private Shared Function TreeOfMainWindow() As TreeView
        ' Showing the main form builds its tree; the form is then closed with MsgBoxes answering
        ' Yes, and the tree is read after the close.
        Dim f = NorvaRix.My.Forms.frmMain
        f.Show()
        Dim tree = f.tvMain
        Using New MsgBoxes(DialogResult.Yes)
            f.Close()
        End Using
        Return tree
    End Function

    <Test>
    Public Sub TreeHoldsEveryCodeForAdmin()
        Dim tree = TreeOfMainWindow()
        For Each code In MenuCodes()
            ' Find with searchAllChildren True searches every level, so exactly one match means
            ' the code is neither missing nor repeated.
            Assert.AreEqual(1, tree.Nodes.Find(code, True).Length, code)
        Next
        StringAssert.StartsWith("P01 - Import from ", tree.Nodes.Find("P01", True)(0).Text)
    End Sub

    <Test>
    Public Sub UserWithOnlyS01SeesOnlyS01()
        NorvaRix.mSecurity.AddUser("clerk", "Clerk", "pw")
        NorvaRix.mSession.ExecuteNonQuery("insert into sroles (rolename) values ('Cashier')")
        Dim role As Integer = NorvaRix.mSession.GetData("select RoleID from SRoles").Rows(0)(0)
        NorvaRix.mSecurity.RoleTranAdd(role, "S01")
        NorvaRix.mSecurity.RoleUserAdd(role, "clerk")
        ' A new session logged in as clerk, with Security rebuilt on it, makes the tree below
        ' reflect only clerk's role, which holds S01.
        NorvaRix.mSession = New NorvaRix.User
        Assert.IsTrue(NorvaRix.mSession.Login("clerk", "pw"))
        NorvaRix.mSecurity = New NorvaRix.Security(NorvaRix.mSession)
        Dim tree = TreeOfMainWindow()
        Assert.AreEqual({"S01"}, MenuCodes().Where(Function(c) tree.Nodes.Find(c, True).Length > 0).ToArray())
        Assert.AreEqual("You are not authorised to open R04.", NorvaRix.OpenTCode("R04"))
        ' The dashboard for users without DBD rights shows only the buttons of granted codes.
        Using host As New Form, d As New NorvaRix.Dashboard2
            host.Controls.Add(d)
            host.Show()
            Assert.AreEqual({"Sales"}, d.Controls.OfType(Of Button).Where(Function(b) b.Visible).Select(Function(b) b.Text).ToArray())
        End Using
    End Sub

    <Test>
    Public Sub GrantedUnknownAndGroupCodes()
        ' The code is expected to be trimmed and upper-cased, so " r04 " opens R04.
        Assert.AreEqual("R04 opened.", NorvaRix.OpenTCode(" r04 "))
        Assert.IsTrue(Application.OpenForms.OfType(Of NorvaRix.frmStocks).Any)
        Assert.AreEqual("T-Code ZZ9 does not exist.", NorvaRix.OpenTCode("zz9"))
        ' MD00 is expected to be refused with the same message as an unknown code.
        Assert.AreEqual("T-Code MD00 does not exist.", NorvaRix.OpenTCode("MD00"))
    End Sub

    <Test>
    Public Sub S01TwiceGivesTwoSalesForms()
        ' Counted first because sales forms from earlier tests may still be open.
        Dim n = Application.OpenForms.OfType(Of NorvaRix.frmSales).Count
        NorvaRix.OpenTCode("S01")
        NorvaRix.OpenTCode("S01")
        Assert.AreEqual(n + 2, Application.OpenForms.OfType(Of NorvaRix.frmSales).Count)
    End Sub

    <Test>
    Public Sub ListingAndPanelCodes()
        NorvaRix.OpenTCode("R02")
        Assert.IsTrue(Application.OpenForms.OfType(Of NorvaRix.frmFinder).Any(Function(f) f.Text = "Items Listing"))
        NorvaRix.OpenTCode("SM01")
        Assert.IsInstanceOf(Of NorvaRix.ucQuery)(NorvaRix.My.Forms.frmMain.picBG.Controls(0))
    End Sub

    <Test>
    Public Sub FindNextVisitsEveryMatchInTreeOrderThenStartsAgain()
        Dim f = NorvaRix.My.Forms.frmMain
        f.Show()
        f.txtTCode.Text = "stock"
        f.btnFind.PerformClick()
        Dim visited As New List(Of String) From {f.tvMain.SelectedNode.Name}
        For i = 1 To 3
            f.btnFindNext.PerformClick()
            visited.Add(f.tvMain.SelectedNode.Name)
        Next
        f.Hide()
        ' "stock" matches R03, R04 and S03 in tree order; the third Find Next wraps back to R03.
        Assert.AreEqual({"R03", "R04", "S03", "R03"}, visited.ToArray())
    End Sub

    <Test>
    Public Sub NumberColumnAcceptsOnlyAllowedCharacters()
        Dim c As New NorvaRix.xGridNumCol
        ' A probe character is kept only if IsAllowed accepts it; "a", space and comma pass in
        ' none of the three checks.
        Dim kept = Function() New String("0123456789.-/a ,".Where(Function(ch) c.IsAllowed(ch)).ToArray)
        Assert.AreEqual("0123456789", kept())
        c.AllowDecimal = True
        Assert.AreEqual("0123456789.", kept())
        c.AllowMinus = True
        c.AllowDateSep = True
        Assert.AreEqual("0123456789.-/", kept())
    End Sub
End Class
