Imports System.Data.SqlClient
Imports System.Drawing

' Database setup (frmSetup), application options (frmOptions), company settings
' (frmSettings), and the settings file they share (MyXml).
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SettingsTests
    ''' <summary>Answers every file dialog shown while it runs with this file, as a user types it and presses Open.</summary>
    Private Shared Function PickFile(path As String) As Timer
        ' Polls every 100 ms, because the file dialog is modal on the same thread and only a timer
        ' tick can reach it while it is open.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' The dialog is matched by its type name, and its first
                                   ' drop-down combo box is taken as the file-name field.
                                   If f.GetType().Name = "DialogForm" Then
                                       f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                       ' Pressing the accept button closes the dialog with the
                                       ' typed path, so the caller's click returns; Exit For
                                       ' answers at most one dialog per tick.
                                       CType(f.AcceptButton, Button).PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        ' The timer keeps running until the caller disposes it, which each test does with Using
        ' right after the click returns.
        t.Start()
        Return t
    End Function

    ''' <summary>Clicks a link as the mouse does (LinkLabel has no PerformClick).</summary>
    Private Shared Sub Click(link As LinkLabel)
        ' Calls the protected OnLinkClicked through reflection with the first link, so the form's
        ' LinkClicked handler runs as it would on a real click.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' Writes a 30x20 bitmap of one colour into the working folder, named after the colour, and
    ''' returns its full path; tests later compare the stored bytes and the centre pixel against it.
    ''' </summary>
    Private Shared Function Picture(color As Color) As String
        Dim file = IO.Path.Combine(Environment.CurrentDirectory, color.Name & ".bmp")
        Using b As New Bitmap(30, 20), g = Graphics.FromImage(b)
            g.Clear(color)
            b.Save(file, Imaging.ImageFormat.Bmp)
        End Using
        Return file
    End Function

    <Test>
    Public Sub SetupListsDatabasesCreatesANewOneAndRefusesABadServerOnSave()
        ' A new empty folder becomes the working directory, so connections.xml is known to be
        ' absent before Save is tried.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "norvarix-setup-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        ' The name is "s" plus ten hex digits, unique per run, so creating it never collides with
        ' a database from an earlier test.
        Dim db = "s" & Guid.NewGuid().ToString("N").Substring(0, 10)
        ' Every question is answered Yes, so the create confirmation goes ahead; Texts records
        ' each message in the order shown.
        Using boxes As New MsgBoxes(DialogResult.Yes)
            Dim frm As New NorvaRix.frmSetup
            frm.Show()
            frm.txtServer.Text = "127.0.0.1," & TestDb.Port
            frm.txtUser.Text = "sa"
            frm.txtPswd.Text = "sa"
            ' Focusing the list and pumping messages lets the form fill it from the server;
            ' finding master there shows the login worked.
            frm.cboDatabase.Focus()
            Application.DoEvents()
            CollectionAssert.Contains(frm.cboDatabase.Items.Cast(Of Object).Select(Function(i) frm.cboDatabase.GetItemText(i)).ToList(), "master")
            frm.cboDatabase.Text = db
            frm.btnCreateDB.PerformClick()
            ' Exactly one message, the confirmation, means creation finished without an error box.
            Assert.AreEqual({"This will create tables/views/objects into Database. Are you sure?"}, boxes.Texts)
            ' The new database is read directly, not through the program, to check that the setup
            ' row was seeded with branch 1.
            Using da As New SqlDataAdapter("select BranchID from setup", TestDb.ConnectionString(db)), dt As New DataTable
                da.Fill(dt)
                Assert.AreEqual(1, dt.Rows(0)(0))
            End Using
            ' Port 1 makes the connection fail, so Save must show a second message and write no
            ' connections.xml.
            frm.txtServer.Text = "127.0.0.1,1"
            frm.btnSave.PerformClick()
            Assert.AreEqual(2, boxes.Texts.Count, "Save shows the connection error")
            Assert.IsFalse(IO.File.Exists("connections.xml"))
            frm.Close()
        End Using
    End Sub

    <Test>
    Public Sub OptionsSaveSetupSettingsAndPicturesThatComeBackOnReopening()
        TestDb.Open()
        Dim logo = Picture(Color.Red), bg = Picture(Color.Blue)
        ' A non-default FBR_REST_Uri is saved first to check that the options Save keeps fields
        ' the form does not show.
        Call New NorvaRix.MyXml().Save(New NorvaRix.Setup_Info With {.FBR_REST_Uri = "http://localhost:8524/other"})
        Dim frm As New NorvaRix.frmOptions
        frm.Show()
        ' The company name must be writable because the test database holds no valid licence.
        Assert.IsFalse(frm.txtCompanyName.ReadOnly, "no valid licence can be had here")
        frm.BranchNameTextBox.Text = "North Branch"
        frm.SalesTaxTextBox.Text = "17"
        ' Index 3 is written to settings.xml as InvoiceFormat "3" and shows again as "Invoice" on
        ' reopening.
        frm.cboInvFormat.SelectedIndex = 3
        ' The picker timer must start before the click, because the click blocks inside the dialog
        ' until the timer answers it.
        Using t = PickFile(logo)
            Click(frm.btnLogo)
        End Using
        Using t = PickFile(bg)
            Click(frm.btnBG)
        End Using
        frm.btnSave.PerformClick()
        ' Save disposes the form, so the checks below read from the database and settings.xml, not
        ' from the form.
        Assert.IsTrue(frm.IsDisposed, "Save closes the form")

        Dim row = NorvaRix.mSession.GetData("select BranchName, SalesTax from setup").Rows(0)
        Assert.AreEqual({"North Branch", "17"}, {row(0).ToString, row(1).ToString})
        Dim app = NorvaRix.mSession.GetData("select companylogo, bgimage from appsetup").Rows(0)
        ' The appsetup image columns must hold exactly the bytes of each bitmap file.
        Assert.AreEqual(IO.File.ReadAllBytes(logo), app(0))
        Assert.AreEqual(IO.File.ReadAllBytes(bg), app(1))
        Dim xml As New Xml.XmlDocument
        xml.Load("settings.xml")
        ' Each named child of the root element is read as text, in the same order as the expected
        ' array.
        Assert.AreEqual({"North Branch", "17", "3", "http://localhost:8524/other"}, {"BranchName", "SalesTax", "InvoiceFormat", "FBR_REST_Uri"}.Select(Function(n) xml.DocumentElement(n).InnerText))

        ' A second form instance loads everything afresh, which proves the values were stored
        ' rather than kept in memory.
        frm = New NorvaRix.frmOptions
        frm.Show()
        Assert.AreEqual({"North Branch", "17", "Invoice"}, {frm.BranchNameTextBox.Text, frm.SalesTaxTextBox.Text, frm.cboInvFormat.Text})
        For Each p In {frm.picLogo, frm.picBG}
            ' The centre pixel of each picture box must match the colour its file was drawn with:
            ' red for the logo, blue for the background.
            Assert.AreEqual(If(p Is frm.picLogo, Color.Red, Color.Blue).ToArgb, CType(p.Image, Bitmap).GetPixel(p.Width \ 2, p.Height \ 2).ToArgb)
        Next
        frm.Close()
    End Sub

    <Test>
    Public Sub OptionsLoadTemplateFillsTheFormFromSettingsXmlAndResetClearsBothPictures()
        TestDb.Open()
        ' Non-null bytes go in first so that the reset can be seen turning both columns to NULL.
        NorvaRix.mSession.ExecuteNonQuery("update appsetup set companylogo=0x01, bgimage=0x02")
        ' settings.xml gets a branch name and tax rate that the database lacks, and Load Template
        ' must copy them into the form.
        Call New NorvaRix.MyXml().Save(New NorvaRix.Setup_Info With {.BranchName = "From File", .SalesTax = 5, .BeginDate = #1/1/2020#, .EndDate = #12/31/2030#})
        Using boxes As New MsgBoxes(DialogResult.OK)
            Dim frm As New NorvaRix.frmOptions
            frm.Show()
            ' On opening, the form shows the database's empty branch name, not the file's.
            Assert.AreEqual("", frm.BranchNameTextBox.Text)
            frm.btnLoadTemplate.PerformClick()
            Assert.AreEqual({"Settings fetched from settings.xml file."}, boxes.Texts)
            Assert.AreEqual({"From File", "5"}, {frm.BranchNameTextBox.Text, frm.SalesTaxTextBox.Text})
            ' Load Template fills only the form fields; the setup row keeps its empty name.
            Assert.AreEqual("", NorvaRix.mSession.GetData("select BranchName from setup").Rows(0)(0), "nothing stored until Save")
            frm.btnResetLogo.PerformClick()
            ' Reset writes at once, without Save, and sets both image columns to NULL.
            Assert.AreEqual({True, True}, NorvaRix.mSession.GetData("select companylogo, bgimage from appsetup").Rows(0).ItemArray.Select(Function(v) IsDBNull(v)))
            frm.Close()
        End Using
    End Sub

    <Test>
    Public Sub CompanySettingsSaveTheNameShownInTheMainWindowTitle()
        TestDb.Open()
        Using boxes As New MsgBoxes(DialogResult.OK)
            Dim frm As New NorvaRix.frmSettings
            frm.Show()
            frm.txtCompanyName.Text = "Acme Traders"
            frm.txtDecimals.Text = "2"
            frm.btnSave.PerformClick()
            Assert.AreEqual({"Data saved."}, boxes.Texts)
            frm.Close()
        End Using
        ' Both values are read back as strings, so the check does not depend on the column types.
        Assert.AreEqual({"Acme Traders", "2"}, NorvaRix.mSession.GetData("select CompanyName, decimals from appsetup").Rows(0).ItemArray.Select(Function(v) v.ToString))
        Dim main As New NorvaRix.frmMain
        main.Show()
        ' The main window title must end with the saved name followed by the version in brackets.
        StringAssert.EndsWith(" - Acme Traders (" & NorvaRix.Common.Version() & ")", main.Text)
        ' Closing the main form asks a question, and Yes lets it close.
        Using New MsgBoxes(DialogResult.Yes)
            main.Close()
        End Using
    End Sub

    <Test>
    Public Sub SettingsFileRoundTripKeepsTypesAndFillsDefaults()
        ' An empty working folder means the first GetData reads with no settings.xml at all.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "norvarix-xml-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Dim x As New NorvaRix.MyXml
        Dim empty = x.GetData()
        ' With no file, the defaults are InvoiceFormat 0 plus fixed FBR_PCTCode and FBR_REST_Uri
        ' values.
        Assert.AreEqual({"0", "11001010", "http://localhost:8524/api/IMSFiscal/GetInvoiceNumberByModel"}, {empty.InvoiceFormat.ToString, empty.FBR_PCTCode, empty.FBR_REST_Uri})
        ' The branch name holds &, < and > to check escaping in the XML; FBR_REST_Uri is left
        ' unset.
        x.Save(New NorvaRix.Setup_Info With {.BranchID = 7, .BranchName = "B & <C>", .BeginDate = #3/4/2021#, .SalesTax = 17.5, .FBR_Check = True, .InvoiceFormat = 6, .FBR_PCTCode = "9"})
        Dim s = x.GetData()
        ' Integer, date, Single and Boolean fields must come back with their own types, not as
        ' strings.
        Assert.AreEqual({7, 6}, {s.BranchID, s.InvoiceFormat})
        Assert.AreEqual("B & <C>", s.BranchName)
        Assert.AreEqual(#3/4/2021#, s.BeginDate)
        Assert.AreEqual(17.5F, s.SalesTax)
        Assert.IsTrue(s.FBR_Check)
        ' The unset FBR_REST_Uri must read back as the default, so defaults are filled after a
        ' save as well.
        Assert.AreEqual({"9", "http://localhost:8524/api/IMSFiscal/GetInvoiceNumberByModel"}, {s.FBR_PCTCode, s.FBR_REST_Uri})
    End Sub
End Class
